''' <summary>The rules, branches and error paths that the jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Twelve monthly flows with -9.9 at index missingMonth; -1 matches no month of Range(0, 12),
    ''' giving a whole year.
    ''' </summary>
    Private Shared Function Months(ByVal flow As Double, ByVal missingMonth As Integer) As IEnumerable(Of Double)
        Return Enumerable.Range(0, 12).Select(Function(m) If(m = missingMonth, -9.9, flow))
    End Function

    ''' <summary>
    ''' Three series are loaded in turn with Import_Data, which closes an open flow display before
    ''' making a new one.
    ''' </summary>
    <Fact>
    Public Sub MissingMonths_LeaveTheirYearOutOfMarAndTheirMonthOutOfItsAverageAndStayMissingInTheEnvironmentalSeries()
        OnUiThread(Sub()
                       ' April missing in the first year: only the second year, 622.08 MCM, counts.
                       Forms.Mainform.Import_Data(FlowFile("01/2000", Months(10, 3).Concat(Months(20, -1))))
                       Dim flow = Forms.Displayflow
                       ' With year one left out, MAR is the second year alone, 20 x 0.0864 x 30 x
                       ' 12 = 622.08, and a single year has no spread, so cVariation is 0.
                       Assert.Equal(622.08, flow.MAR, 2)
                       Assert.Equal(0.0, flow.cVariation, 4)
                       ' April's average takes only the second year: 20 x 30 x 0.0864 = 51.84 MCM.
                       Assert.Equal(20 * 30 * 0.0864, flow.monthlyAvgDis(3), 3)
                       ' January has both years, averaging 15 m3/s over 31 days, 40.176 MCM.
                       Assert.Equal(15 * 31 * 0.0864, flow.monthlyAvgDis(0), 3)

                       ' April missing in every year: no year is whole, so there are no statistics.
                       Forms.Mainform.Import_Data(FlowFile("01/2000", Months(10, 3).Concat(Months(20, 3))))
                       flow = Forms.Displayflow
                       PaintNow(flow)
                       ' Both years have a missing month, so both count as incomplete.
                       Assert.Equal(2, flow.nodatacountannual)
                       ' No April value is left to average, which gives NaN.
                       Assert.True(Single.IsNaN(flow.monthlyAvgDis(3)))
                       Assert.Equal("Statistics cannot be presented due to missing data", flow.LabelStatistics.Text)
                       Assert.False(flow.CalculateEFRToolStripMenuItem.Enabled)

                       ' The last month missing: the environmental series keeps -9.9 there too.
                       Dim classes = ClassScreen(FlowFile("01/2000", Months(10, -1).Concat(Months(20, 11))))
                       classes.Modified_Ts(4)
                       ' Index 23 is month 12 of year two, the one Months(20, 11) marks missing.
                       Assert.Equal(-9.9F, classes.modifiedArranged(23))
                   End Sub)
    End Sub

    ''' <summary>
    ''' The ranked file has 24 months, so plotting positions follow i / (n + 1) x 100: 1/25 gives 4
    ''' % and 24/25 gives 96 %. The 17 curve points reach 0.01 and 99.99 %, outside that range,
    ''' where the end segments are carried on.
    ''' </summary>
    <Fact>
    Public Sub DurationCurve_InterpolatesAndCarriesTheEndSegmentsBeyondTheFirstAndLastPlottingPositions()
        OnUiThread(Sub()
                       Forms.Mainform.Import_Data(RankedFlowFile())
                       Dim flow = Forms.Displayflow
                       Assert.Equal(4.0F, flow.Plotting_Position(0))
                       Assert.Equal(96.0F, flow.Plotting_Position(23))
                       For i As Integer = 0 To 16
                           ' Each interpolated point must match RankedSeventeen within 0.0001.
                           Assert.Equal(RankedSeventeen(i), flow.seventeenDis(i), 0.0001)
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub TinyFlows_GiveNoDurationCurveAndCalculateEfrIsRefused()
        OnUiThread(Sub()
                       ' 0.1 m3/s is at most 0.27 MCM a month, whose log is below 0.
                       Forms.Mainform.Import_Data(FlowFile("01/2000", Enumerable.Repeat(0.1, 24)))
                       Dim flow = Forms.Displayflow
                       ' Every log value is under zero, so FDCMax reads 0, Label5 shows once
                       ' painted and the EFR menu is refused.
                       Assert.Equal(0.0F, flow.FDCMax)
                       PaintNow(flow)
                       Assert.True(flow.Label5.Visible)
                       Assert.False(flow.CalculateEFRToolStripMenuItem.Enabled)
                   End Sub)
    End Sub

    ''' <summary>
    ''' "2000-01" does not fit MM/yyyy, so ParseExact throws before any flow is read; the catch
    ''' clears the list, and with fewer than 12 flows Import_Data shows the FLOW FILE NOT READ box,
    ''' shows the main screen again because dboption is 2, and returns.
    ''' </summary>
    <Fact>
    Public Sub UnreadableFlowFile_GetsAMessageAndNoDisplay()
        OnUiThread(Sub()
                       Dim main = Forms.Mainform
                       main.dboption = 2
                       Dim titles = AnsweringDialogs(Sub() main.Import_Data(FlowFile("2000-01", Enumerable.Repeat(5.0, 24))))
                       Assert.Equal({"FLOW FILE NOT READ"}, titles)
                       ' Import_Data exits before touching Displayflow, so no display opens.
                       Assert.False(Forms.Displayflow.Visible)
                       Assert.True(main.Visible)
                   End Sub)
    End Sub

    ''' <summary>
    ''' The first click covers no subbasin, so loadFilename stays Nothing and AndAlso keeps
    ''' File.Exists from running; SWAT and WEAP are both False and NodataMessage shows.
    ''' </summary>
    <Fact>
    Public Sub MapClick_OutsideEverySubbasinOrOnOneWithoutFiles_ShowsNodataMessage()
        OnUiThread(Sub()
                       Dim main = Forms.Mainform
                       main.Show()
                       main.PointOnMapToolStripMenuItem.PerformClick()
                       main.button_select.PerformClick()
                       ClickMap(0, 0)
                       Assert.Null(main.loadFilename)
                       Assert.True(Forms.NodataMessage.Visible)
                       ' The main screen is expected to stay disabled while the message is open.
                       Assert.False(main.Enabled)
                       Forms.NodataMessage.ButtonOKNodata.PerformClick()
                       Assert.True(main.Enabled)

                       ClickMap(1, -1)
                       ' Mohana_1 is a subbasin with neither GangaDat file, which also leads to
                       ' NodataMessage rather than ModelSelect.
                       Assert.Equal("Mohana_1", main.loadFilename)
                       Assert.False(main.SWAT Or main.WEAP)
                       Assert.True(Forms.NodataMessage.Visible)
                       Assert.False(Forms.ModelSelect.Visible)
                       ' Closed another way than by OK, as by its title bar.
                       Forms.NodataMessage.Close()
                       Assert.True(main.Enabled)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Mahakali_1 has only a SWAT file, so only that radio button is enabled; OK with none checked
    ''' warns, and Back disposes the picker and shows the main screen.
    ''' </summary>
    <Fact>
    Public Sub ModelSelect_OffersOnlyTheModelsFoundWarnsWithoutAChoiceAndBackReturns()
        OnUiThread(Sub()
                       Dim main = Forms.Mainform
                       main.Show()
                       main.PointOnMapToolStripMenuItem.PerformClick()
                       main.button_select.PerformClick()
                       ClickMap(-1, 1)
                       Dim models = Forms.ModelSelect
                       Assert.Equal("Mahakali_1", main.loadFilename)
                       Assert.True(models.RadioButtonSWAT.Enabled)
                       Assert.False(models.RadioButtonWEAP.Enabled)

                       models.RadioButtonSWAT.Checked = False
                       ' The warning comes with nothing checked, and no flow display opens after
                       ' it.
                       Assert.Equal({"SELECT MODEL"}, AnsweringDialogs(Sub() models.ButtonOK.PerformClick()))
                       Assert.False(Forms.Displayflow.Visible)

                       models.ButtonBack.PerformClick()
                       Assert.True(models.IsDisposed)
                       Assert.True(main.Visible)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Neither menu goes on without a chosen class, and each raises a box with the same title.
    ''' </summary>
    <Fact>
    Public Sub ClassScreen_WithoutAChosenClass_DisplayTimeSeriesAndSaveSelectionWarn()
        OnUiThread(Sub()
                       Dim classes = ClassScreen(RankedFlowFile())
                       Dim titles = AnsweringDialogs(Sub()
                                                         classes.DisplayTSToolStripMenuItem.PerformClick()
                                                         classes.SaveSelectionToolStripMenuItem.PerformClick()
                                                     End Sub)
                       Assert.Equal({"SELECT ENVIRONMENTAL MANAGEMENT CLASS", "SELECT ENVIRONMENTAL MANAGEMENT CLASS"}, titles)
                       Assert.False(Forms.modifiedFlow.Visible)
                   End Sub)
    End Sub

    ''' <summary>
    ''' 437 rounds up to the next step of 50, giving 450 in 9 intervals.
    ''' </summary>
    <Fact>
    Public Sub ChartScales_RoundTheTopUpToAStepUnlessItIsWithinATenthOfOne()
        OnUiThread(Sub()
                       Dim flow = Forms.Displayflow
                       flow.chart_Range_Find(437)
                       Assert.Equal({450.0F, 9.0F}, {flow.chartMax, CSng(flow.noIntervals)})
                       ' 452 is only 2 over 450, under a tenth of the 50 step, so the top stays at
                       ' 450.
                       flow.chart_Range_Find(452)
                       Assert.Equal({450.0F, 9.0F}, {flow.chartMax, CSng(flow.noIntervals)})

                       ' Duration curve axis in log10 MCM: top rounded up, bottom down, to whole steps.
                       flow.FDCMax = 3.47
                       flow.chart_Range_Find_FDC(3.47, 0.62)
                       ' The top 3.47 rounds up to 4 and the bottom 0.62 down to 0, giving 4 steps
                       ' of one log unit.
                       Assert.Equal(4.0, flow.chartMax_fdc, 4)
                       Assert.Equal(0.0, flow.chartMin_fdc, 4)
                       Assert.Equal(4, flow.noIntervals_fdc)
                   End Sub)
    End Sub
End Class
