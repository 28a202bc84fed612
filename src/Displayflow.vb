''' <summary>
''' Displays a monthly discharge record taken from Mainform, where a negative value marks a missing
''' month, as a monthly time series, annual totals, a monthly distribution with wettest and driest
''' years, a 17-point flow duration curve and a statistics panel. The calculation routines write
''' public fields that later routines and the Paint handlers read, so their order matters. AnnualTS
''' supplies DisAnnual, nodatacountannual and the wettest and driest year indices. Statistics, CV
''' and Seasonal_Variation depend on those values, and FDCplotPoints depends on FDCcalculate.
''' chart_Range_Find and its FDC counterpart leave axis scales in shared fields such as chartRange,
''' noIntervals and noPixels, which each paint handler sets up again just before drawing its own
''' chart. The width routines and the Resize handlers set the pixels-per-month, per-year and
''' per-point factors that the paint and mouse-move handlers share.
''' </summary>
Public Class Displayflow

    'timeseries generation
    Public TSRange As Single, TSnointervals As Integer, TSnopixels, factormonths, Paneltswidth, factorts As Single
    ''' <summary>
    ''' Desired width of the annual chart and its pixels per year, set by PanelAnTSlength and
    ''' refreshed on every resize of the container.
    ''' </summary>
    Public Panelantswidth, factorAn As Single
    ''' <summary>
    ''' One total per year in MCM, in record order; a year containing any negative month is stored
    ''' as a negative number, about -25.66, and every later step treats it as missing.
    ''' </summary>
    Public DisAnnual() As Single
    ''' <summary>
    ''' Largest and smallest non-missing annual totals. MaxAn staying at 0 is one of the conditions
    ''' the paint handlers use to refuse drawing.
    ''' </summary>
    Public MaxAn, MinAn As Single
    ''' <summary>
    ''' Year indices of the largest and smallest totals; Seasonal_Variation reads month m of those
    ''' years at 12 * index + m.
    ''' </summary>
    Public CounterMax, CounterMin As Integer

    ''' <summary>
    ''' Number of years that AnnualTS marked missing; it is subtracted from the year count wherever
    ''' a mean is taken.
    ''' </summary>
    Public nodatacountannual, mincount As Integer
    'seasonal variation
    Public panelfdcwidth, factorfdc As Single
    ''' <summary>
    ''' Indexed by position within the record's twelve-month cycle, with position 0 being the
    ''' record's first month, not necessarily January; the averages are in MCM per month.
    ''' </summary>
    Public monthlyTotalDis(11), monthlyAvgDis(11) As Single
    ''' <summary>
    ''' Monthly volumes in MCM of the wettest and driest years; maxYearMax sets the scale of the
    ''' monthly distribution chart, and its staying at 0 blocks all charts.
    ''' </summary>
    Public maxYear(11), minYear(11), maxYearMax, minYearMin As Single
    ''' <summary>
    ''' Days per month used to turn mean m3/s into monthly volume, with February fixed at 28 days in
    ''' every year.
    ''' </summary>
    Public noDays() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}

    'statistics
    Public TotalDis, MAR As Single
    ''' <summary>
    ''' Holds only the non-missing annual totals in year order, so CV can walk it from index 0 to
    ''' the count of valid years minus one.
    ''' </summary>
    Public annualdata As New ArrayList
    ''' <summary>
    ''' Standard deviation of the valid annual totals divided by MAR, dividing by n rather than n -
    ''' 1.
    ''' </summary>
    Public cVariation As Double

    'flow duration curve calculation
    Public Rank() As Integer
    ''' <summary>
    ''' Exceedance percentage for each sorted value, rank / (n + 1) * 100.
    ''' </summary>
    Public Plotting_Position() As Single
    ''' <summary>
    ''' Monthly volumes in MCM of all non-missing months; FDCcalculate sorts them largest first.
    ''' </summary>
    Public FDCArray() As Single
    ''' <summary>
    ''' Base-10 logs of the positive volumes in the same descending order. Zeros sort to the end, so
    ''' entry i still lines up with Plotting_Position(i) for every i below CounterFDClog.
    ''' </summary>
    Public FDClogArray() As Single
    ''' <summary>
    ''' Extremes of the log values. When the largest volume does not exceed 1 MCM, every log is zero
    ''' or negative and FDClogMax stays 0; that 0 is what the "cannot be drawn" checks detect.
    ''' </summary>
    Public FDClogMax, FDClogMin As Single
    Public CounterFDClog As Integer
    Public FDCMax, FDCMin As Single

    'flow duration curve calculation
    Public originalFDC() As Single
    ''' <summary>
    ''' Collects months whose volume is exactly zero; they are counted but get no log value.
    ''' </summary>
    Public lessThan1() As Single
    Public CounterLT1 As Integer
    ''' <summary>
    ''' Number of non-missing months entering the flow duration curve, which is the n of the
    ''' plotting position.
    ''' </summary>
    Public dataFdcCount As Integer
    ''' <summary>
    ''' Plain copy of the monthly discharge in m3/s, one entry per month including missing ones.
    ''' </summary>
    Public fdcDischarge() As Single

    'calculating 17 points on flow duration curve
    Public seventeenPer() As Single = {0.01, 0.1, 1, 5, 10, 20, 30, 40, 50, 60, 70, 80, 90, 95, 99, 99.9, 99.99}
    ''' <summary>
    ''' Log10 volume at each of the 17 exceedance percentages; negative logs are set aside while the
    ''' range is found and written back afterwards.
    ''' </summary>
    Public seventeenDis(16) As Single

    ''' <summary>
    ''' Range of the 17 log values after negatives were clipped to 0, so sevenMin is never below 0;
    ''' chart_Range_Find_FDC scales the curve from these two values.
    ''' </summary>
    Public sevenMax, sevenMin As Single
    ''' <summary>
    ''' Counts of the 17 log values that fell below zero and at or above zero.
    ''' </summary>
    Public logcountgt0, logcountlt0 As Integer
    Public seventeenDis_gt0 As New ArrayList
    Public seventeenDis_lt0 As New ArrayList
    ''' <summary>
    ''' Holds the negative log values at the tail indices logcountgt0 to 16, ready to be copied back
    ''' into seventeenDis.
    ''' </summary>
    Public below0Array() As Single
    ''' <summary>
    ''' Copy of the 17 log values taken after the negative ones have been restored.
    ''' </summary>
    Public seventeenMAR(16) As Single
    ''' <summary>
    ''' Shared output of chart_Range_Find: the top of the current y axis, read right after the call
    ''' by whichever chart made it.
    ''' </summary>
    Public chartRange, chartMin As Single
    ''' <summary>
    ''' Number of gridline steps on the current axis; GridlinesX and yTextLabels both loop over it.
    ''' </summary>
    Public noIntervals As Integer
    ''' <summary>
    ''' Pixels per gridline step; each chart's paint handler overwrites it before drawing gridlines
    ''' and labels, so it is valid only for the chart being painted.
    ''' </summary>
    Public noPixels As Single
    Public roundMax, roundMin, chartMax As Single
    ''' <summary>
    ''' FDC counterparts of the axis fields, measured in log10 units rather than MCM.
    ''' </summary>
    Public chartRange_FDC As Single
    Public noIntervals_fdc As Integer
    Public roundMax_fdc, roundMin_fdc, chartMax_fdc, chartMin_fdc As Single

    ''' <summary>
    ''' Corner points kept for Draw_axis to join into the chart frame.
    ''' </summary>
    Public P1, P2, P3, P4 As PointF

    'month initials for the monthly distribution chart, one set per starting month
    Public month_Year(11) As String
    ''' <summary>
    ''' Twelve rotations of the month initials. The paint handler picks the row whose first letter
    ''' is the record's first month, so a record starting in October gets the row beginning with O.
    ''' </summary>
    Public month_Year1() As Object = {"J", "F", "M", "A", "M", "J", "J", "A", "S", "O", "N", "D"}
    Public month_Year2() As Object = {"F", "M", "A", "M", "J", "J", "A", "S", "O", "N", "D", "J"}
    Public month_Year3() As Object = {"M", "A", "M", "J", "J", "A", "S", "O", "N", "D", "J", "F"}
    Public month_Year4() As Object = {"A", "M", "J", "J", "A", "S", "O", "N", "D", "J", "F", "M"}
    Public month_Year5() As Object = {"M", "J", "J", "A", "S", "O", "N", "D", "J", "F", "M", "A"}
    Public month_Year6() As Object = {"J", "J", "A", "S", "O", "N", "D", "J", "F", "M", "A", "M"}
    Public month_Year7() As Object = {"J", "A", "S", "O", "N", "D", "J", "F", "M", "A", "M", "J"}
    Public month_Year8() As Object = {"A", "S", "O", "N", "D", "J", "F", "M", "A", "M", "J", "J"}
    Public month_Year9() As Object = {"S", "O", "N", "D", "J", "F", "M", "A", "M", "J", "J", "A"}
    Public month_Year10() As Object = {"O", "N", "D", "J", "F", "M", "A", "M", "J", "J", "A", "S"}
    Public month_Year11() As Object = {"N", "D", "J", "F", "M", "A", "M", "J", "J", "A", "S", "O"}
    Public month_Year12() As Object = {"D", "J", "F", "M", "A", "M", "J", "J", "A", "S", "O", "N"}
    ''' <summary>
    ''' Range of the last monthly distribution chart, kept so the mouse-move handler can turn a
    ''' cursor height back into a flow value.
    ''' </summary>
    Public seasonRange As Single
    ''' <summary>
    ''' Log range of the last drawn flow duration curve.
    ''' </summary>
    Public fdcclassrange As Single

    Private Sub Displayflow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'this form is disables so that it gets enable only if snapshot option is selected
        Me.Enabled = False
        ' With dboption 2 the Previous menu entry is disabled.
        If Mainform.dboption = 2 Then PreviousToolStripMenuItem.Enabled = False

        Me.CenterToScreen()
        Panel_labely_FDC.Visible = True
        LabelFDCXbase.Visible = True
        'make label in FDC visible or not
        Label5.Visible = False
        Label5.Text = ""
        'remove white flicker while resizing forms
        Me.ResizeRedraw = True
        'statustrip appears only once the location is selected. Before that only dboption is selected
        StatusLabel_displayflow.Visible = True
        StatusLabel_displayflow.Text = ("Display and Examine Characteristics of Selected Flow Time Series")
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' The time series wants 100 px of margin plus 48 px per year. In a wider container the panel
    ''' fills it and the per-year and per-month factors stretch: a 1000 px container with 10 years
    ''' gives factorts 90 and factormonths 900 / 120 = 7.5. Otherwise the panel keeps the desired
    ''' width and scrolls, at 48 px per year and 48 / 12 = 4 px per month.
    ''' </summary>
    Public Sub PanelTSlength()
        Paneltswidth = 100 + 48 * Mainform.noYears
        If Paneltswidth < PanelTSContainer.Width Then
            PanelTS.Dock = DockStyle.Fill
            factorts = (PanelTSContainer.Width - 100) / Mainform.noYears
            factormonths = (PanelTSContainer.Width - 100) / Mainform.noMonths
        Else
            PanelTS.Width = Paneltswidth
            factorts = 48
            factormonths = 4
        End If
    End Sub
    ''' <summary>
    ''' Same rule as PanelTSlength at 6 px per year: 20 years want 100 + 120 = 220 px, and only a
    ''' narrower container makes the panel keep that width and scroll.
    ''' </summary>
    Public Sub PanelAnTSlength()
        Panelantswidth = 100 + 6 * Mainform.noYears
        If Panelantswidth < PanelAnTSContainer.Width Then
            PanelAnTS.Dock = DockStyle.Fill
            factorAn = (PanelAnTSContainer.Width - 100) / Mainform.noYears
        Else
            PanelAnTS.Width = Panelantswidth
            factorAn = 6
        End If
    End Sub
    ''' <summary>
    ''' Sums each twelve-month block of mean discharge into an annual volume, marks a year missing
    ''' as soon as one of its months is negative, and tracks the wettest and driest valid years.
    ''' Because the comparisons use &gt;= and &lt;=, the later of two tied years wins.
    ''' </summary>
    Public Sub AnnualTS()
        'Read Annual Discharge from initial data obtained from database
        'Calculate monthly flows 
        Dim Discharge As Single
        MaxAn = 0
        ' Starting MinAn far above any realistic total lets the first valid year replace it.
        MinAn = 1000000000000000
        CounterMin = 0
        Dim CounterAn = 0
        nodatacountannual = 0
        ' Blocks start every 12 months from the first record month, so a year here is any run of
        ' 12 months from the record's start, not a calendar year.
        For i = 0 To Mainform.noMonths - 1 Step 12
            ReDim Preserve DisAnnual(CounterAn)
            Discharge = 0
            For j = i To i + 11
                If (Mainform.DischargeSingle(j) < 0) Then
                    ' -9.9 makes the converted total negative, which marks the year as missing for
                    ' every later step.
                    Discharge = -9.9
                    nodatacountannual = nodatacountannual + 1
                    Exit For
                Else
                    Discharge = Discharge + Mainform.DischargeSingle(j)
                End If
            Next
            ' Converts the sum of twelve monthly means in m3/s to MCM using a 30-day month of
            ' 2,592,000 s. Twelve months at 10 m3/s sum to 120, and 120 * 2,592,000 / 1,000,000 =
            ' 311.04 MCM.
            DisAnnual(CounterAn) = (3600 * 24 * 30 * Discharge) / 1000000
            If DisAnnual(CounterAn) >= 0 Then
                If DisAnnual(CounterAn) >= MaxAn Then
                    MaxAn = DisAnnual(CounterAn)
                    CounterMax = CounterAn
                End If
                If DisAnnual(CounterAn) <= MinAn And DisAnnual(CounterAn) >= 0 Then
                    MinAn = DisAnnual(CounterAn)
                    CounterMin = CounterAn
                End If
            End If

            CounterAn = CounterAn + 1
            ' Stops after noYears blocks, so months beyond the last whole year never start a
            ' block.
            If CounterAn = Mainform.noYears Then Exit For
        Next
    End Sub
    ''' <summary>
    ''' Fixed design width of 478 px: 478 - 100 = 378 px of plot, divided by 16 gaps, gives the
    ''' 23.625 px used when the container is narrower.
    ''' </summary>
    Public Sub panelFDClength()
        'set proper width of chart according to rows

        panelfdcwidth = 478
        If panelfdcwidth < PanelFDCContainer.Width Then
            PanelFDC.Dock = DockStyle.Fill
            factorfdc = (PanelFDCContainer.Width - 100) / 16
        Else
            PanelFDC.Width = panelfdcwidth
            factorfdc = 23.625
        End If
    End Sub
    ''' <summary>
    ''' Averages each position of the twelve-month cycle over all years, then converts the wettest
    ''' and driest years month by month into MCM. AnnualTS must have run first, because CounterMax
    ''' and CounterMin choose those two years.
    ''' </summary>
    Public Sub Seasonal_Variation()
        ' Copy of the record with missing months set to 0, so the totals can be summed and the
        ' wettest and driest year lookups below can read it.
        Dim dischargeMonthly(Mainform.noMonths - 1) As Single
        Dim missScan As Integer
        For i = 0 To 11
            missScan = 0
            monthlyTotalDis(i) = 0
            For j = i To Mainform.noMonths - 1 Step 12
                If Mainform.DischargeSingle(j) < 0 Then
                    dischargeMonthly(j) = 0
                    missScan = missScan + 1
                Else
                    dischargeMonthly(j) = Mainform.DischargeSingle(j)
                End If
                monthlyTotalDis(i) = monthlyTotalDis(i) + dischargeMonthly(j)

            Next
            ' Missing months are left out of the divisor. Three Januaries of 10, 20 and missing
            ' give total 30 and missScan 1, so 30 * 31 * 86400 / (2 * 1,000,000) = 40.176 MCM.
            monthlyAvgDis(i) = monthlyTotalDis(i) * noDays(i) * 3600 * 24 / ((Mainform.noYears - missScan) * 1000000)
        Next
        maxYearMax = 0.0
        ' The loop variable is a Single, so every index into the arrays goes through CInt.
        For i As Single = 0 To 11

            ' Uses the real day count of each month, so these volumes are not on the 30-day basis
            ' of the annual totals.
            maxYear(CInt(i)) = (dischargeMonthly(CInt(12 * CounterMax + i))) * noDays(CInt(i)) * 3600 * 24 / 1000000
            minYear(CInt(i)) = dischargeMonthly(CInt(12 * CounterMin + i)) * noDays(CInt(i)) * 3600 * 24 / 1000000
            ' minYearMin is seeded from the first month so the comparisons below start from a real
            ' value.
            If i = 0 Then minYearMin = minYear(CInt(i))
            If (maxYear(CInt(i)) > maxYearMax) Then
                maxYearMax = maxYear(CInt(i))
            ElseIf (minYear(CInt(i)) < minYearMin) Then
                minYearMin = minYear(CInt(i))
            End If
        Next
    End Sub
    Public Sub Statistics()

        ' MAR is the mean of the valid annual totals. Totals of 300, 320 and one missing year give
        ' 620 / (3 - 1) = 310 MCM.
        TotalDis = 0
        For i = 0 To Mainform.noYears - 1
            If (DisAnnual(i) >= 0) Then
                TotalDis = TotalDis + DisAnnual(i)
                ' Each valid total is also appended to annualdata, which CV reads next, so
                ' Statistics must run before CV.
                annualdata.Add(DisAnnual(i))
            End If
        Next
        MAR = TotalDis / (Mainform.noYears - nodatacountannual)

    End Sub
    ''' <summary>
    ''' Coefficient of variation of the valid annual totals using the population standard deviation.
    ''' Totals 300 and 320 with MAR 310 give squared deviations summing to 200; 200 / 2 = 100, its
    ''' square root is 10, and 10 / 310 is about 0.032.
    ''' </summary>
    Public Sub CV()
        Dim s1sq As Double
        Dim sum As Double

        For i = 0 To Mainform.noYears - nodatacountannual - 1
            Dim varsq As Double = (annualdata.Item(i) - MAR) ^ 2
            sum = sum + varsq
        Next
        ' Divides by the number of valid years, n, not n - 1.
        s1sq = Math.Sqrt(sum / (Mainform.noYears - nodatacountannual))
        cVariation = s1sq / MAR
    End Sub
    ''' <summary>
    ''' Builds the flow duration curve data. Monthly means become MCM volumes, missing months are
    ''' dropped, the rest are sorted largest first and given Weibull plotting positions, and the
    ''' logs of the positive volumes are stored with their extremes for FDCplotPoints.
    ''' </summary>
    Public Sub FDCcalculate()
        'Main.noElements = number of data values i.e. 960 for monthly data of 80 yrs ==12*80
        'Main.noMonths = noElements
        'Main.noyrs = noElements/12

        Mainform.noMonths = Mainform.noElements
        ' Resets the month and year counts from noElements, which every other routine in the form
        ' relies on.
        Mainform.noYears = Mainform.noElements / 12

        'noElements differs from noMonths in snapshot option and mapwindow option
        'whereas noMonths = noElements in database option

        dataFdcCount = 0

        For i = 0 To Mainform.noMonths - 1
            Dim index As Integer = i Mod 12
            Dim length As Integer = noDays(index)

            ' The arrays grow by one element per month with ReDim Preserve and are sized exactly
            ' to the data they hold.
            ReDim Preserve fdcDischarge(i)
            fdcDischarge.SetValue(Mainform.DischargeSingle(i), i)

            ReDim Preserve originalFDC(i)
            ' Volume in MCM for the month. Ten m3/s over 31 days gives 10 * 86400 * 31 / 1,000,000
            ' = 26.784 MCM; a negative input gives a negative volume and is dropped below.
            originalFDC(i) = Mainform.DischargeSingle(i) * (86400 * length / 10 ^ 6)
            'Calculating how many data are there for calculating FDC
            'We should exclude all -9.9 from the calculation

            If (originalFDC(i) >= 0) Then
                ' Only non-negative volumes enter FDCArray, and dataFdcCount becomes the n of the
                ' plotting position.
                dataFdcCount = dataFdcCount + 1

                ReDim Preserve FDCArray(dataFdcCount - 1)
                FDCArray.SetValue(originalFDC(i), dataFdcCount - 1)
            End If
            'count how discharge>0, n & rebuild the FDC Array & sort
        Next

        ' Sorting and then reversing puts the largest volume first, so rank 1 gets the smallest
        ' exceedance percentage.
        Array.Sort(FDCArray)
        Array.Reverse(FDCArray)
        For i = 0 To dataFdcCount - 1
            ReDim Preserve Rank(i)
            ReDim Preserve Plotting_Position(i)
            Rank(i) = i + 1
            ' Weibull position in percent: with 99 valid months, rank 1 plots at 1% and rank 99 at
            ' 99%. Rank and the count are Integers, but the / operator gives a fractional result.
            Plotting_Position(i) = Rank(i) / (dataFdcCount + 1) * 100

        Next

        CounterFDClog = 0
        CounterLT1 = 0
        FDClogMax = 0
        For i = 0 To dataFdcCount - 1
            ' Zero volumes go to lessThan1 instead of the log array; the descending sort has
            ' already put them after every positive value.
            If (FDCArray(i) > 0) Then
                ReDim Preserve FDClogArray(CounterFDClog)
                FDClogArray(CounterFDClog) = Math.Log10(FDCArray(i))
                CounterFDClog = CounterFDClog + 1
            ElseIf FDCArray(i) = 0 Then
                ReDim Preserve lessThan1(CounterLT1)
                lessThan1(CounterLT1) = FDCArray(i)
                CounterLT1 = CounterLT1 + 1
            End If
        Next

        ' Finds the log extremes. Because the values descend, entry 0 is the maximum and the last
        ' entry the minimum. FDClogMax starts at 0, so it moves only when some log is positive.
        For i = 0 To CounterFDClog - 1

            If (i = 0) Then
                FDClogMin = FDClogArray(i)
            End If

            If (FDClogArray(i) > FDClogMax) Then
                FDClogMax = FDClogArray(i)
            ElseIf (FDClogArray(i) < FDClogMin) Then
                FDClogMin = FDClogArray(i)
            End If
        Next

        ' FDCMax equal to 0 is read as "no curve" by the plotting, paint and menu handlers, since
        ' comparing a Single with Nothing is the same as comparing it with 0.
        FDCMax = FDClogMax
        FDCMin = FDClogMin

    End Sub
    ''' <summary>
    ''' Reads the log volume at each of the 17 standard exceedance percentages by linear
    ''' interpolation between neighbouring plotted points, or by straight-line extrapolation beyond
    ''' the first or last positive point. It then records which results fall below zero and finds
    ''' the clipped range for the FDC axis.
    ''' </summary>
    Public Sub FDCplotPoints()
        logcountlt0 = 0
        logcountgt0 = 0
        ' Skips everything when FDCMax is 0, leaving the 17 values from before.
        If FDCMax = Nothing Then
            'dont execute
        Else
            For i = 0 To 16
                Dim x As Integer

                If seventeenPer(i) < Plotting_Position(0) Then
                    ' Extrapolates from the slope of the first two points. With positions 1 and 2
                    ' holding logs 2.0 and 1.8, the slope is 0.2 per percent, so 0.01% gives 0.2 *
                    ' 0.99 + 2.0 = 2.198.
                    seventeenDis(i) = (FDClogArray(0) - FDClogArray(1)) / (Plotting_Position(1) - Plotting_Position(0)) * (Plotting_Position(0) - seventeenPer(i)) + (FDClogArray(0))

                ElseIf seventeenPer(i) > Plotting_Position(CounterFDClog - 1) Then
                    ' Beyond the last positive point, the line through the last two positive
                    ' points is extended. Months with zero volume have no log and take no part.
                    seventeenDis(i) = -((FDClogArray(CounterFDClog - 2) - FDClogArray(CounterFDClog - 1)) / (Plotting_Position(CounterFDClog - 1) - Plotting_Position(CounterFDClog - 2))) * (seventeenPer(i) - Plotting_Position(CounterFDClog - 1)) + (FDClogArray(CounterFDClog - 1))
                Else

                    ' Searches for an exact match or for the pair of positions that brackets the
                    ' target percentage.
                    For x = 0 To CounterFDClog - 1

                        If seventeenPer(i) = Plotting_Position(x) Then
                            seventeenDis(i) = FDClogArray(x)
                        End If
                        ' Leaves at the last point so that x + 1 below never reads past the end of
                        ' the arrays.
                        If x = CounterFDClog - 1 Then Exit For
                        If (seventeenPer(i) > Plotting_Position(x) And seventeenPer(i) < Plotting_Position(x + 1)) Then
                            ' Linear interpolation in log space. Positions 49.5 and 50.5 with logs
                            ' 1.5 and 1.4 give 1.5 - 0.1 * 0.5 = 1.45 at 50%.
                            seventeenDis(i) = -(((FDClogArray(x) - FDClogArray(x + 1)) / (Plotting_Position(x + 1) - Plotting_Position(x))) * (seventeenPer(i) - Plotting_Position(x))) + ((FDClogArray(x)))
                        End If
                    Next
                End If

                ' A negative log means a volume below 1 MCM. The value is recorded and set to 0
                ' for now, so the axis range is found without negatives.
                If seventeenDis(i) < 0 Then
                    seventeenDis_lt0.Add(seventeenDis(i))
                    logcountlt0 = logcountlt0 + 1
                    seventeenDis(i) = 0
                Else
                    seventeenDis_gt0.Add(seventeenDis(i))
                    logcountgt0 = logcountgt0 + 1
                End If

            Next
            ' The values fall as the percentage rises, so negative ones occupy the tail, and the i
            ' - logcountgt0 offset walks seventeenDis_lt0 from its start.
            If Not logcountlt0 = 0 Then
                ReDim Preserve below0Array(16)
                For i = logcountgt0 To 16
                    below0Array.SetValue(seventeenDis_lt0.Item(i - logcountgt0), i)
                Next
            End If
            sevenMax = 0
            ' Starts from the first value, the largest in the series, so the scan can only lower
            ' sevenMin.
            sevenMin = seventeenDis(0)

            For i = 0 To 16
                If (seventeenDis(i) > sevenMax) Then
                    sevenMax = seventeenDis(i)

                ElseIf (seventeenDis(i) < sevenMin) Then
                    sevenMin = seventeenDis(i)

                End If
            Next
            ' Puts the negative logs back after the range has been found. With no negatives
            ' logcountgt0 is 17 and the loop does nothing, so below0Array is never read.
            For i = logcountgt0 To 16
                seventeenDis(i) = below0Array(i)
            Next
            For j = 0 To 16
                seventeenMAR(j) = seventeenDis(j)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Picks the number of decimal places and the gridline step for an axis whose top must cover
    ''' max_Graph. The steps alternate 1 and 5 times a power of ten, switching at 6 and 10 times
    ''' that power. For 45 the "&lt;= 60" case gives step 5, chartMax 45 and 9 intervals. Values of
    ''' zero or below take the first case; values above 1e10 match no case and leave the previous
    ''' axis fields in place.
    ''' </summary>
    Public Sub chart_Range_Find(ByVal max_Graph As Single)
        Select Case max_Graph

            'number of decimal place and roundvalue respectively
            Case Is <= 0.000000006
                yRangeLT0(10, 0.0000000005, max_Graph)
            Case Is <= 0.00000001
                yRangeLT0(9, 0.000000001, max_Graph)
            Case Is <= 0.00000006
                yRangeLT0(9, 0.000000005, max_Graph)
            Case Is <= 0.0000001
                yRangeLT0(8, 0.00000001, max_Graph)
            Case Is <= 0.0000006
                yRangeLT0(8, 0.00000005, max_Graph)
            Case Is <= 0.000001
                yRangeLT0(7, 0.0000001, max_Graph)
            Case Is <= 0.000006
                yRangeLT0(7, 0.0000005, max_Graph)
            Case Is <= 0.00001
                yRangeLT0(6, 0.000001, max_Graph)
            Case Is <= 0.00006
                yRangeLT0(6, 0.000005, max_Graph)
            Case Is <= 0.0001
                yRangeLT0(5, 0.00001, max_Graph)
            Case Is <= 0.0006
                yRangeLT0(5, 0.00005, max_Graph)
            Case Is <= 0.001
                yRangeLT0(4, 0.0001, max_Graph)
            Case Is <= 0.006
                yRangeLT0(4, 0.0005, max_Graph)
            Case Is <= 0.01
                yRangeLT0(3, 0.001, max_Graph)
            Case Is <= 0.06
                yRangeLT0(3, 0.005, max_Graph)
            Case Is <= 0.1
                yRangeLT0(2, 0.01, max_Graph)
            Case Is <= 0.6
                yRangeLT0(2, 0.05, max_Graph)
            Case Is <= 1
                yRangeLT0(1, 0.1, max_Graph)
            Case Is <= 6
                yRangeGT0(1, 0.5, max_Graph)
            Case Is <= 10
                yRangeGT0(0, 1, max_Graph)
            Case Is <= 60
                yRangeGT0(0, 5, max_Graph)
            Case Is <= 100
                yRangeGT0(0, 10, max_Graph)
            Case Is <= 600
                yRangeGT0(0, 50, max_Graph)
            Case Is <= 1000
                yRangeGT0(0, 100, max_Graph)
            Case Is <= 6000
                yRangeGT0(0, 500, max_Graph)
            Case Is <= 10000
                yRangeGT0(0, 1000, max_Graph)
            Case Is <= 60000
                yRangeGT0(0, 5000, max_Graph)
            Case Is <= 100000
                yRangeGT0(0, 10000, max_Graph)
            Case Is <= 600000
                yRangeGT0(0, 50000, max_Graph)
            Case Is <= 1000000
                yRangeGT0(0, 100000, max_Graph)
            Case Is <= 6000000
                yRangeGT0(0, 500000, max_Graph)
            Case Is <= 10000000
                yRangeGT0(0, 1000000, max_Graph)
            Case Is <= 60000000
                yRangeGT0(0, 5000000, max_Graph)
            Case Is <= 100000000
                yRangeGT0(0, 10000000, max_Graph)
            Case Is <= 600000000
                yRangeGT0(0, 50000000, max_Graph)
            Case Is <= 1000000000
                yRangeGT0(0, 100000000, max_Graph)
            Case Is <= 6000000000
                yRangeGT0(0, 500000000, max_Graph)
            Case Is <= 10000000000
                yRangeGT0(0, 1000000000, max_Graph)
        End Select

    End Sub
    ''' <summary>
    ''' Rounds the maximum and snaps it up to the next multiple of the step, unless it is already a
    ''' multiple or lies within 10% of a step above one, in which case it snaps down. With step
    ''' 0.05, 0.512 rounds to 0.51, the remainder 0.01 is more than 0.005, so chartMax is 0.55 over
    ''' 11 intervals.
    ''' </summary>
    Public Sub yRangeLT0(ByVal noDecimal As Integer, ByVal roundValue As Single, ByVal max_Value As Single)
        roundMax = Math.Round(max_Value, noDecimal, MidpointRounding.AwayFromZero)
        If (roundMax Mod (roundValue) = 0) Then
            chartMax = roundMax - (roundMax Mod roundValue)
        ElseIf (roundMax Mod (roundValue) <= 0.1 * roundValue) Then
            chartMax = roundMax - (roundMax Mod roundValue)
        Else
            chartMax = roundMax - (roundMax Mod roundValue) + roundValue
        End If
        chartRange = chartMax
        ' Converting the Single quotient to Integer rounds to the nearest whole number of steps.
        noIntervals = (chartRange / roundValue)
    End Sub
    ''' <summary>
    ''' Same snapping as yRangeLT0. With step 50, a maximum of 503 leaves remainder 3, which is
    ''' within 5, so chartMax becomes 500 below the data; the paint handlers clamp points above the
    ''' top to the frame.
    ''' </summary>
    Public Sub yRangeGT0(ByVal noDecimal As Integer, ByVal roundValue As Single, ByVal max_Value As Single)
        roundMax = Math.Round(max_Value, noDecimal, MidpointRounding.AwayFromZero)
        If (roundMax Mod (roundValue) = 0) Then
            chartMax = roundMax - (roundMax Mod roundValue)
        ElseIf (roundMax Mod (roundValue) <= 0.1 * roundValue) Then
            chartMax = roundMax - (roundMax Mod roundValue)
        Else
            chartMax = roundMax - (roundMax Mod roundValue) + roundValue
        End If
        chartRange = chartMax
        noIntervals = (chartRange / roundValue)
    End Sub
    ''' <summary>
    ''' Chooses decimals and step for the flow duration axis from the largest of the 17 log volumes.
    ''' A top of 2.7 uses step 1: chartMax 3, chartMin 0 for a bottom of 0.43, 3 intervals labelled
    ''' 1, 10, 100 and 1000. A maximum that matches no branch leaves the _fdc fields as they were.
    ''' </summary>
    Public Sub chart_Range_Find_FDC(ByVal max_Graph As Single, ByVal min_Graph As Single)
        'number of decimal places and roundvalue respectively
        If max_Graph > 0.00001 And max_Graph <= 0.0001 Then
            Yrange_FDC_LT0(6, 0.00001, max_Graph, min_Graph)
        ElseIf max_Graph > 0.0001 And max_Graph <= 0.0003 Then
            Yrange_FDC_LT0(5, 0.0001, max_Graph, min_Graph)
        ElseIf max_Graph > 0.001 And max_Graph <= 0.01 Then
            Yrange_FDC_LT0(4, 0.001, max_Graph, min_Graph)
        ElseIf max_Graph > 0.01 And max_Graph <= 0.1 Then
            Yrange_FDC_LT0(3, 0.01, max_Graph, min_Graph)
        ElseIf max_Graph > 0.1 And max_Graph <= 1 Then
            Yrange_FDC_LT0(2, 0.1, max_Graph, min_Graph)
        ElseIf max_Graph > 1 And max_Graph <= 12 Then
            Yrange_FDC_GT0(2, 1, max_Graph, min_Graph)
        End If

    End Sub
    ''' <summary>
    ''' Snaps the top up as in yRangeLT0, rounds the bottom down to a multiple of the step, and
    ''' takes their difference as the log range. When FDCMax is 0 or the range collapses to 0, the
    ''' warning is shown and the EFR calculation menu item is disabled.
    ''' </summary>
    Public Sub Yrange_FDC_LT0(ByVal noDecimal_fdc As Integer, ByVal roundValue_fdc As Single, ByVal max_Value_fdc As Single, ByVal min_Value_fdc As Single)
        roundMax_fdc = Math.Round(max_Value_fdc, noDecimal_fdc, MidpointRounding.AwayFromZero)
        If (roundMax_fdc Mod (roundValue_fdc) = 0) Then
            chartMax_fdc = roundMax_fdc - (roundMax_fdc Mod roundValue_fdc)
        ElseIf (roundMax_fdc Mod (roundValue_fdc) <= 0.1 * roundValue_fdc) Then
            chartMax_fdc = roundMax_fdc - (roundMax_fdc Mod roundValue_fdc)
        Else
            chartMax_fdc = roundMax_fdc - (roundMax_fdc Mod roundValue_fdc) + roundValue_fdc
        End If
        roundMin_fdc = Math.Round(min_Value_fdc, noDecimal_fdc, MidpointRounding.AwayFromZero)
        chartMin_fdc = roundMin_fdc - (roundMin_fdc Mod roundValue_fdc)
        chartRange_FDC = chartMax_fdc - chartMin_fdc

        ' FDCMax equal to 0 means no positive log volume above zero exists.
        If FDCMax = Nothing Then
            Label5.Text = "Flow Duration Curve cannot be drawn since flow values are very small"
            Label5.Visible = True
            CalculateEFRToolStripMenuItem.Enabled = False
        ElseIf chartRange_FDC = 0 Then
            Label5.Text = "Flow Duration Curve cannot be drawn since flow values are very small"
            Label5.Visible = True
            CalculateEFRToolStripMenuItem.Enabled = False
        Else
            ' The interval count is set only for a usable range, so a zero range never reaches the
            ' division here.
            noIntervals_fdc = chartRange_FDC / roundValue_fdc
        End If
    End Sub
    ''' <summary>
    ''' Same calculation as Yrange_FDC_LT0. On failure it sets the message text without making
    ''' Label5 visible; PanelFDC_Paint shows the label when the range is 0.
    ''' </summary>
    Public Sub Yrange_FDC_GT0(ByVal noDecimal_fdc As Integer, ByVal roundValue_fdc As Single, ByVal max_Value_fdc As Single, ByVal min_value_fdc As Single)
        roundMax_fdc = Math.Round(max_Value_fdc, noDecimal_fdc, MidpointRounding.AwayFromZero)
        If (roundMax_fdc Mod (roundValue_fdc) = 0) Then
            chartMax_fdc = roundMax_fdc - (roundMax_fdc Mod roundValue_fdc)
        ElseIf (roundMax_fdc Mod (roundValue_fdc) <= 0.1 * roundValue_fdc) Then
            chartMax_fdc = roundMax_fdc - (roundMax_fdc Mod roundValue_fdc)
        Else
            chartMax_fdc = roundMax_fdc - (roundMax_fdc Mod roundValue_fdc) + roundValue_fdc
        End If
        roundMin_fdc = Math.Round(min_value_fdc, noDecimal_fdc, MidpointRounding.AwayFromZero)
        chartMin_fdc = roundMin_fdc - (roundMin_fdc Mod roundValue_fdc)
        chartRange_FDC = chartMax_fdc - chartMin_fdc

        If FDCMax = Nothing Then
            Label5.Text = "Flow Duration Curve cannot be drawn since flow values are very small"
            CalculateEFRToolStripMenuItem.Enabled = False
        ElseIf chartRange_FDC = 0 Then
            Label5.Text = "Flow Duration Curve cannot be drawn since flow values are very small"
            CalculateEFRToolStripMenuItem.Enabled = False
        Else
            noIntervals_fdc = chartRange_FDC / roundValue_fdc
        End If
    End Sub
    Private Sub PanelTS_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelTS.MouseMove
        Dim mousep As PointF
        mousep = PanelTS.PointToClient(MousePosition)
        Dim i As Integer
        Dim strHover As String
        ' 75 px is the left offset the paint handler translates to, and 23 to 138 is the vertical
        ' plot band. The right limit is the x position of the last month.
        If mousep.X >= 75 And mousep.X <= (factormonths * Mainform.noMonths - factormonths + 75) And mousep.Y >= 23 And mousep.Y <= 138 Then
            ' Turns the cursor offset into the nearest month index: with 4 px per month, x = 95
            ' gives (95 - 75) / 4 = 5. Math.Round without a mode rounds exact halves to even.
            i = Math.Round((mousep.X - 75) / factormonths, 0)

            Dim valueAtX As Single
            valueAtX = Mainform.DischargeSingle(i)
            Dim xAxisAtX As String
            ' The month string carries the year in its first four characters and the month in the
            ' next two, shown as year.month.
            xAxisAtX = Mainform.month(i).Substring(0, 4) & "." & Mainform.month(i).Substring(4, 2)

            ' Decimals shrink as the value grows, so 0.25 shows as 0.250 and 150 as 150. A missing
            ' month's negative value falls into the first branch.
            If (valueAtX < 0.00001) Then
                strHover = valueAtX.ToString("f6")
            ElseIf (valueAtX < 0.0001 And valueAtX >= 0.00001) Then
                strHover = valueAtX.ToString("f5")
            ElseIf (valueAtX < 0.001 And valueAtX >= 0.0001) Then
                strHover = valueAtX.ToString("f4")
            ElseIf (valueAtX < 1 And valueAtX >= 0.001) Then
                strHover = valueAtX.ToString("f3")
            ElseIf (valueAtX < 10 And valueAtX >= 1) Then
                strHover = valueAtX.ToString("f2")
            ElseIf (valueAtX < 100 And valueAtX >= 10) Then
                strHover = valueAtX.ToString("f1")
            ElseIf (valueAtX >= 100) Then
                strHover = valueAtX.ToString("f0")
            End If

            ToolTip_disflow.SetToolTip(PanelTS, (xAxisAtX & " , " & strHover))
        Else
            ToolTip_disflow.Hide(PanelTS)
        End If


    End Sub
    ''' <summary>
    ''' Draws the monthly series. The origin is moved to 75 px from the left and 23 px above the
    ''' bottom, so upward is negative y, and each month's discharge is scaled so that chartRange
    ''' fills panelheight. With panelheight 138 and chartRange 50, a value of 25 sits at y = -69.
    ''' Negative months clamp to the axis and values over the top clamp to the frame.
    ''' </summary>
    Private Sub PanelTS_Paint1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelTS.Paint
        e.Graphics.Clear(PanelTS.BackColor)
        Dim panelheight, panelLH As Single
        Dim j, i As Integer
        Dim xAxis As String
        Dim TSchartvalues(Mainform.noMonths - 1) As PointF
        Dim monthindex(Mainform.noMonths - 1) As Integer
        'chart panel dimension
        panelheight = PanelTS.Height - 46
        panelLH = PanelTS.Height - 23

        ' The y axis is sized from Mainform.Max. chartRange and noIntervals are read straight
        ' away, and noPixels is set here for the gridline and label helpers below.
        chart_Range_Find(Mainform.Max)
        TSRange = chartRange
        TSnointervals = noIntervals
        noPixels = panelheight / (noIntervals)
        TSnopixels = noPixels

        For i = 0 To Mainform.noMonths - 1
            monthindex(i) = i
            TSchartvalues(i).X = monthindex(i) * factormonths

            TSchartvalues(i).Y = Mainform.DischargeSingle(i) * (-panelheight / chartRange)
            ' A positive y comes from a negative, missing discharge; it is pinned to the x axis.
            If TSchartvalues(i).Y > 0 Then

                TSchartvalues(i).Y = 0
            End If
            If TSchartvalues(i).Y < -panelheight Then
                TSchartvalues(i).Y = -panelheight
            End If

        Next

        Dim pen_curve As New Pen(Color.Teal, 1.5)
        ' All later drawing, helpers included, uses this translated origin.
        e.Graphics.TranslateTransform(75, panelLH)
        GridlinesX(factorts * Mainform.noYears, e)
        GridlinesY(-panelheight, factorts, e)
        ' Tension 0 makes DrawCurve join the points with straight segments.
        e.Graphics.DrawCurve(pen_curve, TSchartvalues, 0)
        Draw_axis(0, 0, factorts * Mainform.noYears, factorts * Mainform.noYears, 0, -panelheight, 0, -panelheight, e)
        yTextLabels(Mainform.Max, e)

        Dim format_year As New StringFormat
        Dim font_year As New Font("tahoma", 7, FontStyle.Regular)
        Dim gray_pen As New Pen(Color.Gray, 0.5)
        format_year.Alignment = StringAlignment.Near
        format_year.LineAlignment = StringAlignment.Center
        For j = 0 To Mainform.noYears - 1
            ' One year label every 12 months, at j * factorts, shifted 13 px left of its tick.
            Dim rectan_year As New Rectangle((j * factorts) - 13, 8, 40, 10)
            xAxis = Mainform.month(12 * j).Substring(0, 4) & "." & Mainform.month(12 * j).Substring(4, 2)
            e.Graphics.DrawString(xAxis, font_year, Brushes.Black, rectan_year, format_year)
            e.Graphics.DrawLine(gray_pen, j * factorts, 0, j * factorts, 2)
        Next
    End Sub
    ''' <summary>
    ''' Draws the chart frame from four corners. Callers pass (0,0), (0,-h), (w,0) and (w,-h), so
    ''' the four lines close a w by h rectangle above the translated origin.
    ''' </summary>
    Public Sub Draw_axis(ByVal x1 As Single, ByVal x2 As Single, ByVal x3 As Single, ByVal x4 As Single, ByVal y1 As Single, ByVal y2 As Single, ByVal y3 As Single, ByVal y4 As Single, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim pen_axis As New Pen(Color.Black, 1.0)

        P1.X = x1
        P1.Y = y1
        P2.X = x2
        P2.Y = y2
        P3.X = x3
        P3.Y = y3
        P4.X = x4
        P4.Y = y4

        e.Graphics.DrawLine(pen_axis, P1, P2) 'X-axis
        e.Graphics.DrawLine(pen_axis, P1, P3) 'Y-axis
        e.Graphics.DrawLine(pen_axis, P3, P4) 'top parallel axis
        e.Graphics.DrawLine(pen_axis, P2, P4) 'second parallel axis

    End Sub
    ''' <summary>
    ''' Draws a dotted horizontal line at every interval above zero, using the shared noIntervals
    ''' and noPixels, so the caller must set both for its own chart first.
    ''' </summary>
    Public Sub GridlinesX(ByVal endPointX As Single, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim pen_grid As New Pen(Color.Silver, 0.1)
        pen_grid.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Dim i As Integer
        For i = 1 To noIntervals
            e.Graphics.DrawLine(pen_grid, 0, -noPixels * i, endPointX, -noPixels * i)
        Next
    End Sub
    ''' <summary>
    ''' One dotted vertical line per year at multiples of factorx, starting at x = 0.
    ''' </summary>
    Public Sub GridlinesY(ByVal endPointY As Single, ByVal factorx As Single, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim pen_grid_x As New Pen(Color.Silver, 0.1)
        pen_grid_x.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Dim i As Integer

        For i = 0 To Mainform.noYears - 1
            e.Graphics.DrawLine(pen_grid_x, (factorx * i), 0, factorx * i, endPointY)
        Next

    End Sub
    ''' <summary>
    ''' Writes text vertically in a fixed rectangle to the left of the translated origin.
    ''' </summary>
    Public Sub yText(ByVal txt_Y As String, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim font_y As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        Dim rectan_Y As New Rectangle(-60, -75, 15, 150)
        Dim format_y As New StringFormat
        format_y.Alignment = StringAlignment.Near
        format_y.LineAlignment = StringAlignment.Center
        format_y.FormatFlags = StringFormatFlags.DirectionVertical
        e.Graphics.DrawString(txt_Y, font_y, Brushes.Black, rectan_Y, format_y)

    End Sub
    ''' <summary>
    ''' Labels every gridline from 0 up to chartRange using the shared axis fields. chartRange 50
    ''' over 10 intervals gives 0, 5, ..., 50. Decimals follow chartMax: 8 below 1, 1 up to 10, none
    ''' above that.
    ''' </summary>
    Public Sub yTextLabels(ByVal maxValue As Single, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim font_yLabels As New Font("tahoma", 7, FontStyle.Regular)
        Dim i As Integer
        Dim ylabelvalue As Single

        Dim format_yLabels As New StringFormat
        Dim gray_pen As New Pen(Color.Gray, 0.5)
        format_yLabels.Alignment = StringAlignment.Far
        format_yLabels.LineAlignment = StringAlignment.Near

        For i = 0 To noIntervals
            Dim rectan_Ylabels As New Rectangle(-55, (0 - i) * noPixels - 6, 45, 10)
            ylabelvalue = (chartRange / (noIntervals)) * i + 0
            Dim y_labels As String
            If chartMax < 1 Then
                y_labels = ylabelvalue.ToString("f8")
            ElseIf chartMax > 1 And chartMax <= 10 Then
                y_labels = ylabelvalue.ToString("f1")
            Else
                y_labels = ylabelvalue.ToString("f0")
            End If
            e.Graphics.DrawString(y_labels, font_yLabels, Brushes.Black, rectan_Ylabels, format_yLabels)
            e.Graphics.DrawLine(gray_pen, -2, -noPixels * i, 0, -noPixels * i)
        Next
    End Sub

    Private Sub PanelAnTS_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelAnTS.MouseMove
        Dim mousep_annual As PointF
        mousep_annual = PanelAnTS.PointToClient(MousePosition)
        Dim i As Integer
        Dim strHover As String
        ' Accepts x from the left edge of the first bar to half a bar before the right end, inside
        ' the 23 to 138 band.
        If mousep_annual.X >= 75 And mousep_annual.X <= (factorAn * Mainform.noYears + 75 - (0.5 * factorAn)) And mousep_annual.Y >= 23 And mousep_annual.Y <= 138 Then
            ' Adding half a bar and rounding away from zero maps each bar to its index. With
            ' factorAn 6, x = 81 gives 1.5, rounded to 2, minus 1 = bar 1, whose bar spans offsets
            ' 6 to 12.
            i = CInt(Math.Round((mousep_annual.X - 75 + (0.5 * factorAn)) / factorAn, 0, MidpointRounding.AwayFromZero) - 1)
            Dim valueAtX As Single
            valueAtX = DisAnnual(i)
            ' Missing years are shown as -9.9 rather than the converted negative total.
            If (valueAtX < 0) Then valueAtX = -9.9
            Dim xAxisAtX As String
            ' The year label is the year part of the first month of that twelve-month block.
            xAxisAtX = Mainform.month(12 * i).Substring(0, 4)

            If (valueAtX < 0.00001) Then
                strHover = valueAtX.ToString("f6")
            ElseIf (valueAtX < 0.0001 And valueAtX >= 0.00001) Then
                strHover = valueAtX.ToString("f5")
            ElseIf (valueAtX < 0.001 And valueAtX >= 0.0001) Then
                strHover = valueAtX.ToString("f4")
            ElseIf (valueAtX < 1 And valueAtX >= 0.001) Then
                strHover = valueAtX.ToString("f3")
            ElseIf (valueAtX < 10 And valueAtX >= 1) Then
                strHover = valueAtX.ToString("f2")
            ElseIf (valueAtX < 100 And valueAtX >= 10) Then
                strHover = valueAtX.ToString("f1")
            ElseIf (valueAtX >= 100) Then
                strHover = valueAtX.ToString("f0")
            End If
            ToolTip_disflow.SetToolTip(PanelAnTS, (xAxisAtX & " , " & strHover))
        Else
            ToolTip_disflow.Hide(PanelAnTS)
        End If

    End Sub
    ''' <summary>
    ''' Draws annual totals as bars, alternating fill colours and outlining each one, and refuses to
    ''' draw when every year is missing or no wettest-year data exists. Missing years clamp to y = 0
    ''' and appear as flat bars.
    ''' </summary>
    Private Sub PanelAnTS_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelAnTS.Paint
        e.Graphics.Clear(PanelAnTS.BackColor)
        Dim panelheight, panelLH As Single

        Dim i, j, k As Integer
        Dim xAxis As String
        Dim chartvalues(Mainform.noYears - 1) As PointF
        Dim index(Mainform.noYears - 1) As Integer

        ' Comparing a Single with Nothing tests for 0, so a MaxAn or maxYearMax of 0 counts as no
        ' data.
        If (nodatacountannual = Mainform.noYears Or MaxAn = Nothing Or maxYearMax = Nothing) Then
            LabelAn.Visible = True
            LabelAn.Text = ("Annual Time series cannot be drawn since there is a large amount of missing data")
            LabelAnTS.Visible = True
            Panel_labely_Ants.Visible = False
            CalculateEFRToolStripMenuItem.Enabled = False
        Else
            LabelAn.Visible = False
            LabelAnTS.Visible = True
            Panel_labely_Ants.Visible = True

            'chart panel dimension
            chart_Range_Find(MaxAn)
            panelheight = PanelAnTS.Height - 46
            panelLH = PanelAnTS.Height - 23
            ' noPixels is recomputed for this panel's height before GridlinesX and yTextLabels
            ' read it.
            noPixels = panelheight / (noIntervals)

            For i = 0 To Mainform.noYears - 1
                index(i) = i

                chartvalues(i).X = index(i) * factorAn
                chartvalues(i).Y = DisAnnual(i) * (-panelheight / chartRange)
                If chartvalues(i).Y > 0 Then
                    chartvalues(i).Y = 0
                End If
                If chartvalues(i).Y < -(panelheight) Then
                    chartvalues(i).Y = -(panelheight)
                End If
            Next

            Dim pen_bar As New Pen(Color.Black, 1)
            Dim brush_bar As New SolidBrush(Color.CadetBlue)
            e.Graphics.TranslateTransform(75, panelLH)
            GridlinesX(factorAn * Mainform.noYears, e)
            For k = 0 To Mainform.noYears - 1 Step 2
                ' Bars are filled from their top y down to the axis, so the height passed is -y.
                e.Graphics.FillRectangle(Brushes.AliceBlue, chartvalues(k).X, chartvalues(k).Y, factorAn, -chartvalues(k).Y)
            Next

            For k = 1 To Mainform.noYears - 1 Step 2
                e.Graphics.FillRectangle(brush_bar, chartvalues(k).X, chartvalues(k).Y, factorAn, -chartvalues(k).Y)
            Next
            For k = 0 To Mainform.noYears - 1
                e.Graphics.DrawRectangle(pen_bar, chartvalues(k).X, chartvalues(k).Y, factorAn, -chartvalues(k).Y)
            Next

            Draw_axis(0, 0, factorAn * Mainform.noYears, factorAn * Mainform.noYears, 0, -panelheight, 0, -panelheight, e)
            yTextLabels(MaxAn, e)

            Dim gray_pen As New Pen(Color.Gray, 0.5)
            Dim format_year As New StringFormat
            Dim font_year As New Font("Tahoma", 7, FontStyle.Regular)
            format_year.Alignment = StringAlignment.Near
            format_year.LineAlignment = StringAlignment.Center

            'code to show year label depending on the number of years

            If Mainform.noYears <= 15 Then
                For j = 0 To Mainform.noYears - 1 Step 2
                    Dim rectan_year As New Rectangle((j * factorAn + (factorAn / 2) - 10), 8, 40, 10)
                    xAxis = Mainform.month(12 * j).Substring(0, 4)

                    e.Graphics.DrawString(xAxis, font_year, Brushes.Black, rectan_year, format_year)
                    e.Graphics.DrawLine(gray_pen, (j * factorAn + factorAn / 2), 0, (j * factorAn + factorAn / 2), 2)
                Next
            Else
                For j = 0 To Mainform.noYears - 1 Step 4
                    Dim rectan_year As New Rectangle((j * factorAn + (factorAn / 2) - 10), 8, 40, 10)
                    xAxis = Mainform.month(12 * j).Substring(0, 4)

                    e.Graphics.DrawString(xAxis, font_year, Brushes.Black, rectan_year, format_year)
                    e.Graphics.DrawLine(gray_pen, (j * factorAn + factorAn / 2), 0, (j * factorAn + factorAn / 2), 2)
                Next
            End If

        End If
    End Sub

    Private Sub PanelSeasonal_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelSeasonal.MouseMove
        Dim mousep_annual As PointF
        mousep_annual = PanelSeasonal.PointToClient(MousePosition)
        Dim i As Integer
        Dim strHover As String
        ' The monthly chart has a fixed geometry: 12 bars of 16 px starting at x = 75, and a plot
        ' 107 px high whose axis sits at y = 130.
        If mousep_annual.X >= 75 And mousep_annual.X <= 259 And mousep_annual.Y >= 23 And mousep_annual.Y <= 130 Then
            ' Adding half a bar (8 px) and rounding away from zero picks the bar: x = 91 gives 24
            ' / 16 = 1.5, rounded to 2, minus 1 = month 1.
            i = CInt(Math.Round((mousep_annual.X - 75 + 8) / 16, 0, MidpointRounding.AwayFromZero) - 1)
            Dim valueAtX As Single
            ' The tooltip shows the height under the cursor, not a stored value: y = 76.5 gives
            ' (130 - 76.5) / 107 = 0.5 of seasonRange.
            valueAtX = ((130 - mousep_annual.Y) / 107 * seasonRange)
            Dim xAxisAtX As String
            ' month_Year is filled only by the paint handler, so the tooltip shows correct
            ' initials only after a paint.
            xAxisAtX = month_Year(i)

            If (valueAtX < 0.00001) Then
                strHover = valueAtX.ToString("f6")
            ElseIf (valueAtX < 0.0001 And valueAtX >= 0.00001) Then
                strHover = valueAtX.ToString("f5")
            ElseIf (valueAtX < 0.001 And valueAtX >= 0.0001) Then
                strHover = valueAtX.ToString("f4")
            ElseIf (valueAtX < 1 And valueAtX >= 0.001) Then
                strHover = valueAtX.ToString("f3")
            ElseIf (valueAtX < 10 And valueAtX >= 1) Then
                strHover = valueAtX.ToString("f2")
            ElseIf (valueAtX < 100 And valueAtX >= 10) Then
                strHover = valueAtX.ToString("f1")
            ElseIf (valueAtX >= 100) Then
                strHover = valueAtX.ToString("f0")
            End If
            ToolTip_disflow.SetToolTip(PanelSeasonal, (xAxisAtX & " , " & strHover))
        Else
            ToolTip_disflow.Hide(PanelSeasonal)
        End If

    End Sub

    ''' <summary>
    ''' monthlyminValue is filled from minYear and drawn in crimson, matching the crimson swatch
    ''' beside "Driest Year". monthlymaxValue is filled from maxYear and drawn in teal beside
    ''' "Wettest Year". Points sit at +7.5, the centre of each 16-pixel month bar.
    ''' </summary>
    Private Sub PanelSeasonal_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelSeasonal.Paint
        e.Graphics.Clear(PanelSeasonal.BackColor)
        Dim monthlychartvalues(11) As PointF
        Dim monthlyAvgindex(11) As Integer
        Dim monthlyminValue(11), monthlymaxValue(11) As PointF
        Dim i As Integer

        ' Uses the same no-data test as the annual chart, and hides the legend controls when it
        ' fails.
        If (nodatacountannual = Mainform.noYears Or MaxAn = Nothing Or maxYearMax = Nothing) Then
            LabelSeason.Visible = True
            LabelSeason.Text = "Monthly distribution cannot be drawn due to missing data"
            LabelSeasonal.Visible = True
            LabelSeasonalX.Visible = False
            Panel_labely_Seasonal.Visible = False
            PictureBox3.Visible = False
            Label1SeasonalLegend4.Visible = False
            Label3.Visible = False
            LabelSeasonalLegend3.Visible = False
            Label4.Visible = False
            Label1.Visible = False
            CalculateEFRToolStripMenuItem.Enabled = False
        Else
            LabelSeason.Visible = False
            LabelSeasonal.Visible = True
            LabelSeasonalX.Visible = True
            Panel_labely_Seasonal.Visible = True
            PictureBox3.Visible = True
            Label1SeasonalLegend4.Visible = True
            Label3.Visible = True
            LabelSeasonalLegend3.Visible = True
            Label4.Visible = True
            Label1.Visible = True

            ' The axis is sized from the wettest year's largest month, and seasonRange keeps the
            ' range for the tooltip.
            chart_Range_Find(maxYearMax)
            seasonRange = chartRange
            ' The plot height is fixed at 107 px here, unlike the other charts, which use the
            ' panel height.
            noPixels = 107 / noIntervals
            For i = 0 To 11
                monthlyAvgindex(i) = i

                monthlyminValue(i).X = monthlyAvgindex(i) * 16 + 7.5
                monthlyminValue(i).Y = minYear(i) * (-107 / chartRange)
                monthlymaxValue(i).X = monthlyAvgindex(i) * 16 + 7.5
                monthlymaxValue(i).Y = maxYear(i) * (-107 / chartRange)
                ' Only the wettest-year curve is clamped to the top of the frame.
                If monthlymaxValue(i).Y < -107 Then
                    monthlymaxValue(i).Y = -107
                End If
                ' Average bars start at the left edge of each 16 px slot, while the curve points
                ' sit at the slot centres.
                monthlychartvalues(i).X = monthlyAvgindex(i) * 16
                monthlychartvalues(i).Y = monthlyAvgDis(i) * (-107 / chartRange)
            Next

            Dim brush_bar As New SolidBrush(Color.LightSteelBlue)
            Dim pen_pointer As New Pen(Color.Teal, 1.5)
            Dim pen_pointer_minmax As New Pen(Color.Crimson, 1.5)
            Dim bgpen As New Pen(Color.Black, 1)
            e.Graphics.TranslateTransform(75, 130)
            GridlinesX(192, e)
            Dim pen_grid As New Pen(Color.Silver, 0.1)
            pen_grid.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
            For i = 1 To 11
                e.Graphics.DrawLine(pen_grid, 16 * i, 0, 16 * i, -107)
            Next

            For j = 0 To 11
                e.Graphics.FillRectangle(brush_bar, monthlychartvalues(j).X, monthlychartvalues(j).Y, 16, -monthlychartvalues(j).Y)
                e.Graphics.DrawRectangle(bgpen, monthlychartvalues(j).X, monthlychartvalues(j).Y, 16, -monthlychartvalues(j).Y)
            Next
            e.Graphics.DrawCurve(pen_pointer_minmax, monthlyminValue, 0)
            e.Graphics.DrawCurve(pen_pointer, monthlymaxValue, 0)

            Draw_axis(0, 0, 192, 192, 0, -107, 0, -107, e)
            yTextLabels(maxYearMax, e)
            Dim x_text As String
            Dim format_month As New StringFormat
            Dim month_font As New Font("tahoma", 6, FontStyle.Regular)

            format_month.Alignment = StringAlignment.Near
            format_month.LineAlignment = StringAlignment.Center

            Dim mon As Integer

            ' The label row is chosen from the two-digit month of the record's first entry, so
            ' with a record starting in "04" the labels run A, M, J, J, ...
            For mon = 0 To 11
                If Mainform.month(0).Substring(4, 2) = "01" Then
                    month_Year.SetValue(month_Year1(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "02" Then
                    month_Year.SetValue(month_Year2(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "03" Then
                    month_Year.SetValue(month_Year3(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "04" Then
                    month_Year.SetValue(month_Year4(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "05" Then
                    month_Year.SetValue(month_Year5(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "06" Then
                    month_Year.SetValue(month_Year6(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "07" Then
                    month_Year.SetValue(month_Year7(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "08" Then
                    month_Year.SetValue(month_Year8(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "09" Then
                    month_Year.SetValue(month_Year9(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "10" Then
                    month_Year.SetValue(month_Year10(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "11" Then
                    month_Year.SetValue(month_Year11(mon), mon)
                ElseIf Mainform.month(0).Substring(4, 2) = "12" Then
                    month_Year.SetValue(month_Year12(mon), mon)
                End If

            Next mon

            For j = 0 To 11
                ' Month initials start 6 px into each 16 px slot, just below the axis.
                Dim x_textformount_rec As New Rectangle(j * 16 + 6, 5, 40, 10)
                x_text = month_Year(j)
                e.Graphics.DrawString(x_text, month_font, Brushes.Black, x_textformount_rec, format_month)
            Next
        End If

    End Sub

    Private Sub PanelFDC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelFDC.MouseMove

        ' When no curve exists the tooltip reads "no data" and the position is not examined.
        If FDCMax = Nothing Or chartRange_FDC = 0 Then
            ToolTip_disflow.SetToolTip(PanelFDC, ("no data"))
            Exit Sub
        End If

        Dim mousep As PointF
        mousep = PanelFDC.PointToClient(MousePosition)
        Dim i As Integer
        Dim strHover As String
        ' Only the horizontal position is checked; it must lie between the first and last of the
        ' 17 points.
        If mousep.X >= 75 And mousep.X <= (factorfdc * 16 + 75) Then

            'X-value

            i = Math.Round((mousep.X - 75) / factorfdc, 0)

            Dim valueAtX As Single
            ' Raising 10 to the stored log value turns the point back into a volume in MCM.
            valueAtX = 10 ^ seventeenDis(i)

            Dim xAxisAtX As String
            xAxisAtX = CStr((seventeenPer(i)))

            If (valueAtX < 0.00001) Then
                strHover = valueAtX.ToString("f6")
            ElseIf (valueAtX < 0.0001 And valueAtX >= 0.00001) Then
                strHover = valueAtX.ToString("f5")
            ElseIf (valueAtX < 0.001 And valueAtX >= 0.0001) Then
                strHover = valueAtX.ToString("f4")
            ElseIf (valueAtX < 1 And valueAtX >= 0.001) Then
                strHover = valueAtX.ToString("f3")
            ElseIf (valueAtX < 10 And valueAtX >= 1) Then
                strHover = valueAtX.ToString("f2")
            ElseIf (valueAtX < 100 And valueAtX >= 10) Then
                strHover = valueAtX.ToString("f1")
            ElseIf (valueAtX >= 100) Then
                strHover = valueAtX.ToString("f0")
            End If
            ToolTip_disflow.SetToolTip(PanelFDC, (xAxisAtX & " , " & strHover))

        Else
            ToolTip_disflow.Hide(PanelFDC)
        End If

    End Sub
    ''' <summary>
    ''' Plots the 17 log volumes against evenly spaced exceedance percentages on a logarithmic y
    ''' axis whose labels are powers of ten of the log grid values. Sizes come from the container's
    ''' client area, with 23 px below the axis and 39 px at the top. It refuses to draw when data
    ''' are missing, when FDCMax is 0 or when the log range is 0.
    ''' </summary>
    Private Sub PanelFDC_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelFDC.Paint
        e.Graphics.Clear(PanelFDC.BackColor)
        Dim panelheight As Single = PanelFDCContainer.ClientSize.Height - 62
        Dim panelLH As Single = PanelFDCContainer.ClientSize.Height - 39
        Dim FDCchartvalues(16) As PointF
        Dim i As Integer

        'visible as label when there is no data
        If nodatacountannual = Mainform.noYears Or MaxAn = Nothing Or maxYearMax = Nothing Or FDCMax = Nothing Then
            Label13.Visible = True
            Label5.Text = "Flow Duration Curve cannot be drawn since there is a large amount of missing data"
            Label5.Visible = True
            LabelFDCXbase.Visible = False
            Panel_labely_FDC.Visible = False
            CalculateEFRToolStripMenuItem.Enabled = False
        Else
            Label13.Visible = True
            Label5.Visible = False
            LabelFDCXbase.Visible = True
            Panel_labely_FDC.Visible = True
            ' sevenMax and sevenMin come from the clipped values, so the axis never starts below
            ' log 0.
            chart_Range_Find_FDC(sevenMax, sevenMin)

            If chartRange_FDC = 0 Then
                Label13.Visible = True
                Label5.Text = "Flow Duration Curve cannot be drawn since there is a large amount of missing data"
                Label5.Visible = True
                LabelFDCXbase.Visible = False
                Panel_labely_FDC.Visible = False
                CalculateEFRToolStripMenuItem.Enabled = False
            Else
                fdcclassrange = chartRange_FDC
                ' noPixels is set for this chart's height and FDC interval count before any
                ' gridline is drawn.
                noPixels = panelheight / noIntervals_fdc

                For i = 0 To 16
                    FDCchartvalues(i).X = (i * factorfdc)

                    If seventeenDis(i) >= 0 Then
                        ' Heights are measured from chartMin_fdc in log units, so a log of 2 on an
                        ' axis from 0 to 3 sits two thirds of the way up.
                        FDCchartvalues(i).Y = (seventeenDis(i) - chartMin_fdc) * (-panelheight / chartRange_FDC)
                    Else
                        ' Negative logs, volumes below 1 MCM, are drawn at the height of log 0.
                        FDCchartvalues(i).Y = (0 - chartMin_fdc) * (-panelheight / chartRange_FDC)
                    End If

                    If FDCchartvalues(i).Y < -panelheight Then
                        FDCchartvalues(i).Y = -panelheight
                    End If
                Next
                Dim pengreen As New Pen(Color.Teal, 1.5)
                e.Graphics.TranslateTransform(75, panelLH)

                Dim pen_grid As New Pen(Color.Silver, 0.1)
                pen_grid.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot

                For i = 1 To noIntervals_fdc


                    e.Graphics.DrawLine(pen_grid, 0, -noPixels * i, factorfdc * 16, -noPixels * i)

                Next
                Dim distance_x As Single
                Dim j As Integer
                For j = 1 To 16
                    distance_x = j * factorfdc
                    e.Graphics.DrawLine(pen_grid, distance_x, 0, distance_x, -panelheight)
                Next

                Draw_axis(0, 0, factorfdc * 16, factorfdc * 16, 0, -panelheight, 0, -panelheight, e)

                e.Graphics.DrawCurve(pengreen, FDCchartvalues, 0)

                Dim font_yLabelsfdc As New Font("tahoma", 7, FontStyle.Regular)
                Dim ValueAt_Y_fdc As Single
                Dim format_yLabelsfdc As New StringFormat
                Dim gray_penfdc As New Pen(Color.Gray, 0.5)
                format_yLabelsfdc.Alignment = StringAlignment.Far
                format_yLabelsfdc.LineAlignment = StringAlignment.Near

                For i = 0 To noIntervals_fdc
                    Dim rectan_Ylabelsfdc As New Rectangle(-55, ((0 - i) * noPixels - 3), 45, 10)
                    ' Converts each gridline's log value back to a volume: with chartMin_fdc 0 and
                    ' 3 intervals over a range of 3, the labels are 1, 10, 100 and 1000.
                    ValueAt_Y_fdc = 10.0 ^ (chartRange_FDC / (noIntervals_fdc) * i + chartMin_fdc)
                    Dim ySimpleValue As String
                    If chartMax_fdc < 1 Then
                        ySimpleValue = ValueAt_Y_fdc.ToString("f2")

                    ElseIf chartMax_fdc > 1 And chartMax_fdc <= 10 Then
                        ySimpleValue = ValueAt_Y_fdc.ToString("f0")
                    Else
                        ySimpleValue = ValueAt_Y_fdc.ToString("f0")
                    End If
                    e.Graphics.DrawString(ySimpleValue, font_yLabelsfdc, Brushes.Black, rectan_Ylabelsfdc, format_yLabelsfdc)

                    e.Graphics.DrawLine(gray_penfdc, -2, -noPixels * i, 0, -noPixels * i)
                Next

                'Code for X-axis label in FDC
                Dim format_textfdcbase As New StringFormat
                Dim font_xLabelsfdc As New Font("tahoma", 7, FontStyle.Regular)
                Dim xlabels_fdc As String
                format_textfdcbase.Alignment = StringAlignment.Near
                format_textfdcbase.LineAlignment = StringAlignment.Center
                For i = 0 To 16
                    ' Each x label is the exceedance percentage of that point, shifted 7 px left
                    ' of its tick.
                    Dim rectan_Xlabelsfdc As New Rectangle(i * factorfdc - 7, 5, 40, 10)
                    xlabels_fdc = CStr(seventeenPer(i))
                    e.Graphics.DrawString(xlabels_fdc, font_xLabelsfdc, Brushes.Black, rectan_Xlabelsfdc, format_textfdcbase)
                    e.Graphics.DrawLine(gray_penfdc, i * factorfdc, 0, i * factorfdc, 2)
                Next
                'chartcaption at the centre of client
                LabelFDCXbase.Location = New Point((PanelFDCContainer.ClientSize.Width / 2) - 5, PanelFDCContainer.ClientSize.Height - 20)
                'panel_labely_FDC is dependent on the height of client
                Panel_labely_FDC.Location = New Point(0, (PanelFDCContainer.ClientSize.Height / 2) - 55)
            End If
        End If

    End Sub
    Private Sub PanelStatistics_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelStatistics.Paint
        e.Graphics.Clear(PanelStatistics.BackColor)
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        Dim fontStatistics As New Font("tahoma", 8, FontStyle.Regular)
        Dim rectan_MCM As New Rectangle(15, 40, 140, 15)
        Dim rectan_cv As New Rectangle(15, 70, 140, 15)
        Dim rectan_RecordPeriod As New Rectangle(15, 100, 140, 15)
        Dim rectan_StationName As New Rectangle(15, 130, 140, 15)

        Dim format_label As New StringFormat
        Dim format_value As New StringFormat

        'visible as label when there is no data
        If nodatacountannual = Mainform.noYears Or MaxAn = Nothing Or maxYearMax = Nothing Then

            LabelStatistics.Visible = True
            LabelStatistics.Text = ("Statistics cannot be presented due to missing data")
            Label8.Visible = True
            CalculateEFRToolStripMenuItem.Enabled = False

        Else
            LabelStatistics.Visible = False
            Label8.Visible = True
            format_label.Alignment = StringAlignment.Near
            format_label.LineAlignment = StringAlignment.Center

            format_value.Alignment = StringAlignment.Far
            format_value.LineAlignment = StringAlignment.Center

            e.Graphics.DrawString("Mean Annual Runoff (MAR)", fontStatistics, Brushes.Black, rectan_MCM, format_label)
            e.Graphics.DrawString("Coefficient of Variation (CV)", fontStatistics, Brushes.Black, rectan_cv, format_label)
            e.Graphics.DrawString("Record Period", fontStatistics, Brushes.Black, rectan_RecordPeriod, format_label)
            ' The station row appears only when dboption is not 2, and its value, the loaded file
            ' name, only when dboption is 1.
            If Mainform.dboption <> 2 Then
                e.Graphics.DrawString("Station Name", fontStatistics, Brushes.Black, rectan_StationName, format_label)
            End If

            e.Graphics.DrawString(":", fontStatistics, Brushes.Black, New Rectangle(165, 40, 5, 15), format_label)
            e.Graphics.DrawString(":", fontStatistics, Brushes.Black, New Rectangle(165, 70, 5, 15), format_label)
            e.Graphics.DrawString(":", fontStatistics, Brushes.Black, New Rectangle(165, 100, 5, 15), format_label)
            If Mainform.dboption <> 2 Then
                e.Graphics.DrawString(":", fontStatistics, Brushes.Black, New Rectangle(165, 130, 5, 15), format_label)
            End If

            e.Graphics.DrawString(modifiedFlow.numberFormat(MAR) & " MCM", fontStatistics, Brushes.Black, New Rectangle(175, 40, 110, 15), format_value)
            e.Graphics.DrawString(modifiedFlow.numberFormat(cVariation), fontStatistics, Brushes.Black, New Rectangle(175, 70, 110, 15), format_value)
            ' The record period is built from the year and month parts of the first and last month
            ' strings.
            e.Graphics.DrawString(Mainform.month(0).Substring(0, 4) & "." & Mainform.month(0).Substring(4, 2) & " to " & Mainform.month(Mainform.noMonths - 1).Substring(0, 4) & "." & Mainform.month(Mainform.noMonths - 1).Substring(4, 2), fontStatistics, Brushes.Black, New Rectangle(175, 100, 110, 15), format_value)
            If Mainform.dboption <> 2 Then
                If Mainform.dboption = 1 Then
                    e.Graphics.DrawString(Mainform.loadFilename, fontStatistics, Brushes.Black, New Rectangle(175, 130, 110, 15), format_value)
                End If
            End If
        End If
    End Sub

    Private Sub Panel_ylabel_ts_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_ylabel_ts.Paint
        y_axis_label("Flow (m3/s)", e)
    End Sub
    ''' <summary>
    ''' Draws text reading bottom to top. With MatrixOrder.Append the 270 degree rotation is applied
    ''' first and the 5, 60 shift afterwards, so the shift moves the rotated text in panel
    ''' coordinates.
    ''' </summary>
    Public Sub y_axis_label(ByVal text As String, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim font_name As New Font("tahoma", 7, FontStyle.Regular)
        e.Graphics.RotateTransform(270, Drawing2D.MatrixOrder.Append)
        e.Graphics.TranslateTransform(5, 60, Drawing2D.MatrixOrder.Append)
        e.Graphics.DrawString(text, font_name, Brushes.Black, 0, 0)
    End Sub

    Private Sub Panel_labely_Ants_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_labely_Ants.Paint
        y_axis_label("Flow (MCM)", e)
    End Sub
    Private Sub Panel_labely_Seasonal_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_labely_Seasonal.Paint
        y_axis_label("Flow (MCM)", e)
    End Sub

    ''' <summary>
    ''' Same rotation as y_axis_label but shifted 100 px down, to suit the taller flow duration
    ''' label panel.
    ''' </summary>
    Private Sub Panel_labely_FDC_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel_labely_FDC.Paint
        Dim font_name As New Font("tahoma", 7, FontStyle.Regular)
        e.Graphics.RotateTransform(270, Drawing2D.MatrixOrder.Append)
        e.Graphics.TranslateTransform(5, 100, Drawing2D.MatrixOrder.Append)
        e.Graphics.DrawString("Monthly Flow (MCM)", font_name, Brushes.Black, 0, 0)
    End Sub

    ''' <summary>
    ''' With dboption 1 only the child forms are closed. In any other case the main form is shown
    ''' again with three base layers added as handles 1 to 3, given line and fill colours, zoomed to
    ''' full extent, and left with every map tool disabled until a data source is chosen.
    ''' </summary>
    Private Sub DisplayFlow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Mainform.dboption = 1 Then
            Lateral_FDC1.Close()
            modifiedFlow.Close()
            NodataMessage.Close()

        Else
            Mainform.Show()
            Lateral_FDC1.Close()
            modifiedFlow.Close()
            NodataMessage.Close()
            Mainform.Addlayer_shapefile(Mainform.path & "GangaLayers\Countries\CtrsDec28.shp")
            Mainform.LayerVisible(1, True)
            Mainform.Shapefile_LineColor(1, 63, 63, 63)
            ' RGB returns an Integer colour value, stored as UInteger for the map's fill colour
            ' call.
            Dim colorvalue As UInteger = RGB(192, 192, 192)
            Mainform.AxMap_mainform.set_ShapeLayerFillColor(1, colorvalue)
            Mainform.Addlayer_shapefile(Mainform.path & "GangaLayers\GangaBasin\GangBasin.shp")
            Mainform.LayerVisible(2, True)
            Mainform.Shapefile_LineColor(2, 0, 0, 0)
            Dim colorvalue1 As UInteger = RGB(200, 200, 200)
            Mainform.AxMap_mainform.set_ShapeLayerFillColor(2, colorvalue1)
            Mainform.Addlayer_shapefile(Mainform.path & "GangaLayers\GangaStreams\NewRivProj.shp")
            Mainform.LayerVisible(3, True)
            Mainform.Shapefile_LineColor(3, 77, 94, 119)

            'bringing tools enable
            Mainform.AxMap_mainform.ZoomToMaxExtents()
            Mainform.AxMap_mainform.MapCursor = MapWinGIS.tkCursor.crsrNo
            Mainform.AxMap_mainform.CursorMode = MapWinGIS.tkCursorMode.cmNone
            Mainform.AxMap_mainform.SendMouseDown = False
            Mainform.AxMap_mainform.SendMouseMove = False

            Mainform.button_pan.Enabled = False
            Mainform.button_select.Enabled = False
            Mainform.button_zoom_full.Enabled = False
            Mainform.button_zoomin.Enabled = False
            Mainform.button_zoomout.Enabled = False
            Mainform.ToolTip_main.Hide(Mainform.AxMap_mainform)
            Mainform.ToolStripStatusLabelMain.Text = ""
            Mainform.AxMap_mainform.Refresh()
            Mainform.ToolStripStatusLabelMain.Text = "Select a Data Source Option from Data Menu"
        End If
    End Sub

    ''' <summary>
    ''' Repeats the rule of PanelTSlength on every resize, comparing against the Paneltswidth that
    ''' PanelTSlength set, so that routine must run before the first resize.
    ''' </summary>
    Private Sub PanelTSContainer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelTSContainer.Resize

        If Paneltswidth < PanelTSContainer.Width Then
            PanelTS.Width = PanelTSContainer.Width
            factorts = (PanelTSContainer.Width - 100) / Mainform.noYears
            factormonths = (PanelTSContainer.Width - 100) / Mainform.noMonths
        Else
            PanelTS.Width = 100 + 48 * Mainform.noYears
            factorts = 48
            factormonths = 4
        End If
    End Sub

    Private Sub PanelTSContainer_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles PanelTSContainer.Scroll
        'stay centred time series label and y axis description
        Dim hsp As Double = PanelTSContainer.HorizontalScroll.Value / (PanelTSContainer.HorizontalScroll.Maximum - PanelTSContainer.HorizontalScroll.Minimum) * (factorts * Mainform.noYears + 100) + 3
        Dim hsp1 As Double = PanelTSContainer.HorizontalScroll.Value / (PanelTSContainer.HorizontalScroll.Maximum - PanelTSContainer.HorizontalScroll.Minimum) * (factorts * Mainform.noYears + 100)

        LabelTS.Location = New Point(Convert.ToInt32(hsp), 2)
        Panel_ylabel_ts.Location = New Point(Convert.ToInt32(hsp1), 47)
    End Sub

    ''' <summary>
    ''' Annual version of the time series resize rule, at 6 px per year when the panel scrolls.
    ''' </summary>
    Private Sub PanelAnTSContainer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelAnTSContainer.Resize
        If Panelantswidth < PanelAnTSContainer.Width Then
            PanelAnTS.Width = PanelAnTSContainer.Width
            factorAn = (PanelAnTSContainer.Width - 100) / Mainform.noYears
        Else
            PanelAnTS.Width = 100 + 6 * Mainform.noYears
            factorAn = 6
        End If
    End Sub
    Private Sub PanelAnTSContainer_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles PanelAnTSContainer.Scroll
        'stay centred time series label and y axis description
        Dim hsp As Double = PanelAnTSContainer.HorizontalScroll.Value / (PanelAnTSContainer.HorizontalScroll.Maximum - PanelAnTSContainer.HorizontalScroll.Minimum) * (factorAn * Mainform.noYears + 100) + 3
        Dim hsp1 As Double = PanelAnTSContainer.HorizontalScroll.Value / (PanelAnTSContainer.HorizontalScroll.Maximum - PanelAnTSContainer.HorizontalScroll.Minimum) * (factorAn * Mainform.noYears + 100)

        LabelAnTS.Location = New Point(Convert.ToInt32(hsp), 2)
        Panel_labely_Ants.Location = New Point(Convert.ToInt32(hsp1), 47)
    End Sub


    Private Sub CalculateEFRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculateEFRToolStripMenuItem.Click
        ' FDCMax of 0 means no flow duration curve, so the EFR step is blocked.
        If FDCMax = Nothing Then
            MsgBox("You cannot proceed further.  Select another point", MsgBoxStyle.Critical, "Global Environmental Flow Calculator")
        Else
            ' Precalculation runs first, then the form is shown and its table filled.
            Mainform.Displayflow_Precalculate()
            Lateral_FDC1.Show()
            Lateral_FDC1.table_fill()
        End If

    End Sub

#Region "panel elements in display of flow data"

    Private Sub DisplayFlow_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        e.Graphics.Clear(Me.BackColor)
        ' These quality settings apply to this form's own surface; each panel's Paint receives its
        ' own Graphics object.
        e.Graphics.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality
        e.Graphics.InterpolationMode = Drawing.Drawing2D.InterpolationMode.HighQualityBilinear
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
    End Sub

    Private Sub PanelFDCContainer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelFDCContainer.Resize

        ' PanelFDC follows the container when the container is wider than the design width
        ' panelfdcwidth. Otherwise it goes back to 478 pixels and scrolls inside PanelFDCFake.
        If panelfdcwidth < PanelFDCContainer.Width Then
            PanelFDC.Width = PanelFDCContainer.Width
            factorfdc = (PanelFDCContainer.Width - 100) / 16
        Else
            PanelFDC.Width = 478
            factorfdc = 23.625
        End If
    End Sub
#End Region

    Private Sub Displayflow_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Repainting on every resize step keeps the custom-drawn charts matching the new size.
        Me.Refresh()
        Me.ResizeRedraw = True
    End Sub

    Private Sub MainScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainScreenToolStripMenuItem.Click

        'close all child forms and show main form
        modifiedFlow.Close()
        Lateral_FDC1.Close()
        Me.Close()
        Mainform.Show()
        ' Utilities supplies CombinePath for joining the layer paths below onto Mainform.path.
        Dim utility As New Utilities
        If Mainform.dboption = 1 Then
            Mainform.ToolStripStatusLabelMain.Text = "Zoom on the area or click on a point to extract flow data for analysis. Progressive zooming will show rivers, basin boundaries and data stations (red)."

        Else
            ' Closing this form has already added its own layers, so the map is cleared first and
            ' the four layers below take handles 1 to 4.
            Mainform.AxMap_mainform.RemoveAllLayers()
            ' The four layers are added in order so that handles 1 to 4 line up with the
            ' visibility and colour calls that follow each one.
            Mainform.Addlayer_shapefile(utility.CombinePath(Mainform.path, "Layers\Basins\Karnali_Mohana\KarMo_Subbasins_2.WGS 84.shp"))
            Mainform.LayerVisible(1, True)
            Mainform.Shapefile_LineColor(1, 200, 200, 200)
            Dim colorvalue2 As UInteger = RGB(200, 200, 200)
            Mainform.AxMap_mainform.set_ShapeLayerFillColor(1, colorvalue2)

            Mainform.Addlayer_shapefile(utility.CombinePath(Mainform.path, "Layers\Basins\Mahakali\MaKali_subbasins.WGS 84.shp"))
            Mainform.LayerVisible(2, True)
            Mainform.Shapefile_LineColor(2, 200, 200, 200)
            Mainform.AxMap_mainform.set_ShapeLayerFillColor(2, colorvalue2)

            Mainform.Addlayer_shapefile(utility.CombinePath(Mainform.path, "Layers\River\Mahakali\MaKali_River2.WGS 84.shp"))
            Mainform.LayerVisible(3, True)
            Mainform.Shapefile_LineColor(3, 77, 94, 119)

            Mainform.Addlayer_shapefile(utility.CombinePath(Mainform.path, "Layers\River\Karnali_Mohana\riverKarM4fm30mDemlatlong.shp"))
            Mainform.LayerVisible(4, True)
            Mainform.Shapefile_LineColor(4, 77, 94, 119)


            'bringing tools enable
            Mainform.AxMap_mainform.MapCursor = MapWinGIS.tkCursor.crsrNo
            Mainform.AxMap_mainform.CursorMode = MapWinGIS.tkCursorMode.cmNone
            Mainform.AxMap_mainform.SendMouseDown = False
            Mainform.AxMap_mainform.SendMouseMove = False

            Mainform.button_pan.Enabled = False
            Mainform.button_select.Enabled = False
            Mainform.button_zoom_full.Enabled = False
            Mainform.button_zoomin.Enabled = False
            Mainform.button_zoomout.Enabled = False
            Mainform.ToolTip_main.Hide(Mainform.AxMap_mainform)
            ' The status text is cleared before the map refresh and set afterwards.
            Mainform.ToolStripStatusLabelMain.Text = ""
            Mainform.AxMap_mainform.Refresh()
            Mainform.ToolStripStatusLabelMain.Text = "Select a Data Source Option from Data Menu"

        End If
    End Sub

    Private Sub PreviousToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousToolStripMenuItem.Click
        ' Closing this form runs DisplayFlow_FormClosed first, which already closes Lateral_FDC1
        ' and modifiedFlow; the two calls after it repeat that step.
        Me.Close()
        Lateral_FDC1.Close()
        modifiedFlow.Close()
    End Sub

    Private Sub ToolTip_disflow_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip_disflow.Draw
        ' Turns off tooltip animation and fading each time the tooltip draws.
        ToolTip_disflow.UseAnimation = False
        ToolTip_disflow.UseFading = False
    End Sub

    Private Sub PanelAnTS_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelAnTS.Resize
        Me.ResizeRedraw = True
    End Sub

    Private Sub DisclaimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisclaimerToolStripMenuItem.Click
        Disclaimer.Show()
    End Sub

    Private Sub AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.Click
        About.Show()
    End Sub

    Private Sub GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.Click
        ' Opens the help file at Mainform.helpPath with this form as its parent.
        Help.ShowHelp(Me, Mainform.helpPath)
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click

    End Sub

    Private Sub Displayflow_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
    End Sub
End Class
