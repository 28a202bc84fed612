Imports System.Globalization

''' <summary>One test for each job of the program, through its forms as the program joins them.</summary>
Public Class JobTests

    ''' <summary>
    ''' Splits a saved line on runs of spaces, so padded columns compare as bare values; a tab would
    ''' stay inside a field.
    ''' </summary>
    Private Shared Function Fields(ByVal line As String) As String()
        Return line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Mainform_Load adds four shapefiles in order, and Addlayer_shapefile skips one that fails to
    ''' open, so a missing layer shows here as get_Shapefile throwing for its handle rather than as
    ''' Nothing. Only the Point on Map menu enables the map tools, so all of them must still be off
    ''' after loading.
    ''' </summary>
    <Fact>
    Public Sub Start_LoadsTheFourLayersWithTheMapToolsOff()
        OnUiThread(Sub()
                       Dim main = Forms.Mainform
                       main.Show()
                       ' AxMap handles start at 1 and map to list index handle minus 1.
                       For handle As Integer = 1 To 4
                           Assert.NotNull(main.AxMap_mainform.get_Shapefile(handle))
                       Next
                       Assert.False(main.button_select.Enabled Or main.button_zoomin.Enabled Or main.button_pan.Enabled)
                       Assert.Equal("Select a Data Source Option from Data Menu", main.ToolStripStatusLabelMain.Text)
                   End Sub)
    End Sub

    ''' <summary>
    ''' The select tool is needed twice over: the mouse-down handler exits unless the cursor mode is
    ''' cmSelection, and the map raises MouseDownEvent only once SendMouseDown is set.
    ''' </summary>
    <Fact>
    Public Sub PointOnMap_ClickInSubbasinWithBothModels_ModelSelectOkReadsTheSwatFile()
        OnUiThread(Sub()
                       Dim main = Forms.Mainform
                       main.Show()
                       main.PointOnMapToolStripMenuItem.PerformClick()
                       Assert.True(main.button_select.Enabled)
                       main.button_select.PerformClick()
                       ClickMap(1, 1)
                       ' The name is field 0 of the first subbasin shape that covers the clicked
                       ' point, searched in layer 1 before layer 2.
                       Assert.Equal("Karnali_1", main.loadFilename)
                       ' Both GangaDat files, SWAT_Karnali_1.txt and WEAP_Karnali_1.txt, must
                       ' exist for this to hold.
                       Assert.True(main.SWAT And main.WEAP)
                       ' The handler hides the main screen before showing ModelSelect, so both
                       ' checks hold at once.
                       Assert.False(main.Visible)
                       Assert.True(Forms.ModelSelect.Visible)

                       Forms.ModelSelect.RadioButtonSWAT.Checked = True
                       Forms.ModelSelect.ButtonOK.PerformClick()
                       Assert.True(Forms.Displayflow.Visible)
                       Assert.Equal(120, main.noMonths)
                       ' Flows are stored as read, so the -9.9 missing marker of the eighteenth
                       ' month sits unchanged at index 17.
                       Assert.Equal(402.7F, main.DischargeSingle(0))
                       Assert.Equal(-9.9F, main.DischargeSingle(17))
                   End Sub)
    End Sub

    ''' <summary>
    ''' Import_Data is called directly, skipping the file dialog; dboption is set to 2 as the menu
    ''' would leave it, which decides whether a failed read shows the main screen again.
    ''' </summary>
    <Fact>
    Public Sub OwnFlowFile_ImportData_KeepsWholeYearsAndShowsTheDisplay()
        OnUiThread(Sub()
                       Dim main = Forms.Mainform
                       Dim file As String = SampleFile("WEAP_Karnali_1.txt")
                       main.dboption = 2
                       main.Import_Data(file)
                       ' 101 months from 04/2001: the last five are left out.
                       Assert.Equal(96, main.noElements)
                       Assert.Equal(8, main.noYears)
                       Assert.Equal("200104", main.month(0))
                       ' Each month label is the first month plus i months: 04/2001 plus 95 months
                       ' is 03/2009, written yyyyMM.
                       Assert.Equal("200903", main.month(95))
                       ' The expected Max parses whole lines after the two header lines, so it
                       ' relies on the sample holding one bare number per line; the five dropped
                       ' months take no part in it.
                       Assert.Equal(IO.File.ReadAllLines(file).Skip(2).Take(96).Max(Function(l) Single.Parse(l, CultureInfo.InvariantCulture)), main.Max)
                       Assert.True(Forms.Displayflow.Visible)
                       Assert.False(Forms.Displayflow.PreviousToolStripMenuItem.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FlowDisplay_MarCvAndMonthlyAveragesOfTwoYears()
        OnUiThread(Sub()
                       ' A year at 10 m3/s, then one at 20: 311.04 and 622.08 MCM in 30-day months.
                       Forms.Mainform.Import_Data(FlowFile("01/2000", Enumerable.Repeat(10.0, 12).Concat(Enumerable.Repeat(20.0, 12))))
                       Dim flow = Forms.Displayflow
                       PaintNow(flow)
                       ' MAR is the mean of the two yearly totals, (311.04 + 622.08) / 2 = 466.56.
                       Assert.Equal(466.56, flow.MAR, 2)
                       ' Each year lies 155.52 from the mean, a third of 466.56, so cVariation
                       ' uses the population deviation; the sample form would give about 0.471.
                       Assert.Equal(1 / 3, flow.cVariation, 4)
                       ' 15 m3/s on average: 31 days in January, 28 in February.
                       Assert.Equal(40.176, flow.monthlyAvgDis(0), 3)
                       ' February is taken at 28 days here: 15 x 28 x 0.0864 = 36.288.
                       Assert.Equal(36.288, flow.monthlyAvgDis(1), 3)
                       ' With no missing month, both years are whole and the EFR menu is on.
                       Assert.True(flow.CalculateEFRToolStripMenuItem.Enabled)
                   End Sub)
    End Sub

    ''' <summary>
    ''' methodoption starts at 2, whose Displayflow_Precalculate branch runs seventeen_Points,
    ''' ConverttoNormalDischarges and then PercentMAR.
    ''' </summary>
    <Fact>
    Public Sub CalculateEfr_Method2_ShiftsTheCurveForClassesAToF()
        OnUiThread(Sub()
                       Dim classes = ClassScreen(RankedFlowFile())
                       Assert.True(classes.Visible)
                       ' Class C takes the natural curve three percentages on, then three tail points.
                       Assert.Equal(RankedSeventeen(3), classes.SeventeenDis_C(0), 0.0001)
                       Assert.Equal(0.2175, classes.SeventeenDis_C(16), 4)
                       ' Grid column 4 is class C, after the percentage, REF, A and B columns, and
                       ' it holds the value as a whole number.
                       Assert.Equal("2371", classes.DataGridView_classes.Rows(0).Cells(4).Value)
                       ' The shares fall from A to F, each class taking less of the MAR than the
                       ' one before it.
                       Assert.Equal({48.9F, 25.8F, 15.2F, 9.2F, 5.6F, 3.4F}, {classes.percentMAR_A, classes.percentMAR_B, classes.percentMAR_C, classes.percentMAR_D, classes.percentMAR_E, classes.percentMAR_F})
                       PaintNow(classes)
                       ' The text box shows percentMAR_C with one decimal once the screen has
                       ' painted.
                       Assert.Equal("15.2", classes.TextBoxC.Text)
                   End Sub)
    End Sub

    ''' <summary>
    ''' The shared Method handler sets methodoption to 1 and unchecks Method 2, so
    ''' Displayflow_Precalculate takes the seventeenpoints1 branch and skips
    ''' ConverttoNormalDischarges.
    ''' </summary>
    <Fact>
    Public Sub CalculateEfr_Method1_GivesClassesAAndBAsSharesOfTheNaturalFlow()
        OnUiThread(Sub()
                       Forms.Mainform.Method1ToolStripMenuItem.PerformClick()
                       Assert.False(Forms.Mainform.Method2ToolStripMenuItem.Checked)
                       Dim classes = ClassScreen(RankedFlowFile())
                       ' The curve values are log10 flows, so adding log10(0.7), about -0.155,
                       ' makes class A 70 % of the natural flow at each point.
                       Assert.Equal(Math.Log10(0.7) + RankedSeventeen(5), classes.SeventeenDis_A(5), 4)
                       ' B is 20 % of natural, but not below half the last natural flow (1.78 MCM).
                       Assert.Equal(Math.Log10(0.2) + RankedSeventeen(5), classes.SeventeenDis_B(5), 4)
                       ' At the last point 20 % of natural would fall below the floor, so B
                       ' becomes half of it instead: log10(0.5), about -0.301.
                       Assert.Equal(Math.Log10(0.5) + RankedSeventeen(16), classes.SeventeenDis_B(16), 4)
                       Assert.Equal(70.0F, classes.percentMAR_A)
                       Assert.Equal(20.0F, classes.percentMAR_B)
                       ' Method 1 has only two classes, so the radio buttons from C on are hidden.
                       Assert.False(classes.RadioButtonC.Visible)
                   End Sub)
    End Sub

    ''' <summary>
    ''' SaveAll runs inside AnsweringDialogs, which answers any box it raises; the file name is set
    ''' on SaveallDialog beforehand.
    ''' </summary>
    <Fact>
    Public Sub SaveAllAndSaveSelection_WriteTheClassTable()
        OnUiThread(Sub()
                       Dim classes = ClassScreen(RankedFlowFile())
                       ' A fresh GUID name gives a path that does not exist yet.
                       Dim all As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
                       classes.SaveallDialog.FileName = all
                       AnsweringDialogs(Sub() classes.SaveAllToolStripMenuItem.PerformClick())
                       Dim lines() As String = IO.File.ReadAllLines(all)
                       ' One header line, then one line for each of the 17 duration-curve
                       ' percentages from 0.01 to 99.99.
                       Assert.Equal(18, lines.Length)
                       Assert.Equal({"%", "REF", "A", "B", "C", "D", "E", "F"}, Fields(lines(0)))
                       ' Row 1 holds the 0.01 % point for the natural curve and each class, with C
                       ' at 2371 as in the grid.
                       Assert.Equal({"0.01", "9971", "9716", "7499", "2371", "909", "562", "348"}, Fields(lines(1)))

                       Dim selection As String = Path.GetTempFileName()
                       ' selectedColumn takes the grid column index, 4 for class C, and writes
                       ' only the percentage and that column.
                       classes.selectedColumn(4, selection)
                       lines = IO.File.ReadAllLines(selection)
                       Assert.Equal(18, lines.Length)
                       Assert.Equal({"%", "C"}, Fields(lines(0)))
                       Assert.Equal({"99.99", "1.65"}, Fields(lines(17)))
                   End Sub)
    End Sub

    ''' <summary>
    ''' Class C is chosen on its radio button before Display Time Series, which fills
    ''' modifiedArranged and charts it beside the natural series on the modifiedFlow screen.
    ''' </summary>
    <Fact>
    Public Sub DisplayTimeSeries_ChartsBothSeriesWithTheEnvironmentalNeverAboveTheNaturalAndZoomsOnALeftDrag()
        OnUiThread(Sub()
                       Dim classes = ClassScreen(SampleFile("SWAT_Karnali_1.txt"))
                       classes.RadioButtonC.Checked = True
                       classes.DisplayTSToolStripMenuItem.PerformClick()
                       Dim chart = Forms.modifiedFlow.ZedGraph_modifiedFlow.GraphPane
                       Assert.True(Forms.modifiedFlow.Visible)
                       Assert.Equal({120, 120}, chart.CurveList.Select(Function(c) c.Points.Count))
                       ' Missing months hold -9.9 in both series, so the less-or-equal check holds
                       ' there as well.
                       For m As Integer = 0 To 119
                           Assert.True(classes.modifiedArranged(m) <= Forms.Mainform.DischargeSingle(m), "month " & m)
                       Next
                       Assert.True(classes.modifiedArranged(0) > 0)
                       ' The text axis plots the months at 1 to 120: the last one lies on the axis too.
                       Assert.InRange(CDbl(chart.CurveList(0).Points.Count), chart.XAxis.Scale.Min, chart.XAxis.Scale.Max)

                       ' A left drag down the middle of the chart, as the status bar tells.
                       PaintNow(Forms.modifiedFlow)
                       ' Positions come from the pane's plotting rectangle, so the drag lands
                       ' inside the axes whatever size the form has.
                       Dim area = chart.Chart.Rect
                       ' Each step pairs a mouse method with one fraction used for both x and y,
                       ' so press, move and release run diagonally from a quarter to three
                       ' quarters of the plot.
                       For Each [step] In {Tuple.Create("OnMouseDown", 0.25F), Tuple.Create("OnMouseMove", 0.5F), Tuple.Create("OnMouseUp", 0.75F)}
                           SendLeftMouse(Forms.modifiedFlow.ZedGraph_modifiedFlow, [step].Item1, CInt(area.Left + area.Width * [step].Item2), CInt(area.Top + area.Height * [step].Item2))
                       Next
                       ' Half the plot width covers about 60 of the 119 month spans, well inside
                       ' the 1 to 90 allowed.
                       Assert.InRange(chart.XAxis.Scale.Max - chart.XAxis.Scale.Min, 1, 90)
                       Forms.modifiedFlow.ToolStripButton2.PerformClick()
                       ' ToolStripButton2 brings back the full axis from month 1 to month 120, a
                       ' width of 119.
                       Assert.Equal(119.0, chart.XAxis.Scale.Max - chart.XAxis.Scale.Min)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Modified_Ts(4) builds the class C series straight from grid column 4, without a radio
    ''' button.
    ''' </summary>
    <Fact>
    Public Sub SaveTimeSeries_WritesBothSeriesInTheFlowFileShape()
        OnUiThread(Sub()
                       Dim classes = ClassScreen(SampleFile("SWAT_Karnali_1.txt"))
                       classes.Modified_Ts(4)
                       Dim saved As String = Path.GetTempFileName()
                       Forms.modifiedFlow.selectedClass(saved)
                       Dim lines() As String = IO.File.ReadAllLines(saved)
                       ' Two header lines, the titles and then the first month of each series,
                       ' followed by 120 months.
                       Assert.Equal(122, lines.Length)
                       Assert.Equal({"Ref", "flow", "Env", "flow"}, Fields(lines(0)))
                       Assert.Equal({"01/2000", "01/2000"}, Fields(lines(1)))
                       Assert.Equal({"402.7", Forms.modifiedFlow.numberFormat(classes.modifiedArranged(0))}, Fields(lines(2)))
                       ' A missing month stays missing in both series.
                       Assert.Equal({"-9.9", "-9.900000"}, Fields(lines(19)))

                       ' The saved file reads back as the same natural series.
                       Dim natural() As Single = Forms.Mainform.DischargeSingle
                       ' Import_Data reads only the first field of each line, so the title line is
                       ' skipped, 01/2000 is parsed as the first month and the natural column is
                       ' read back as 120 flows, ten whole years.
                       Forms.Mainform.Import_Data(saved)
                       ' ReDim gives DischargeSingle a new array, so natural still holds the
                       ' earlier values for the comparison.
                       Assert.Equal(natural, Forms.Mainform.DischargeSingle)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Previous on the time-series screen shows the class screen again, Previous there disposes it
    ''' and shows the flow display, and Main Screen returns to the map with the tools off and the
    ''' first status text.
    ''' </summary>
    <Fact>
    Public Sub MainScreenAndPrevious_ReturnAsTheirHandlersSay()
        OnUiThread(Sub()
                       Dim classes = ClassScreen(RankedFlowFile())
                       classes.RadioButtonA.Checked = True
                       classes.DisplayTSToolStripMenuItem.PerformClick()
                       Forms.modifiedFlow.PreviousToolStripMenuItem.PerformClick()
                       Assert.True(classes.Visible)
                       classes.previous_Lateralmenu.PerformClick()
                       Assert.True(classes.IsDisposed)
                       Assert.True(Forms.Displayflow.Visible)

                       Forms.Displayflow.MainScreenToolStripMenuItem.PerformClick()
                       Assert.True(Forms.Mainform.Visible)
                       ' The map tools are off again, as after first loading, until a data option
                       ' is chosen.
                       Assert.False(Forms.Mainform.button_select.Enabled)
                       ' The status text is the one Mainform_Load sets; handle 5 further on maps
                       ' to list index 4 in AxMap, which throws while the map holds just four
                       ' layers.
                       Assert.Equal("Select a Data Source Option from Data Menu", Forms.Mainform.ToolStripStatusLabelMain.Text)
                       ' The map holds its four layers once, not a second set beside them.
                       Assert.Throws(Of ArgumentOutOfRangeException)(Function() Forms.Mainform.AxMap_mainform.get_Shapefile(5))
                   End Sub)
    End Sub

    ''' <summary>
    ''' A small shell script serves as help viewer, writing its first argument to the shown file;
    ''' the test points MONO_HELP_VIEWER at it and expects the help menu to hand it the page path.
    ''' </summary>
    <Fact>
    Public Sub HelpMenu_OpensTheHelpPageDisclaimerAndAbout()
        ' GetTempFileName creates the file empty, so the polling below can read it before the
        ' script has written anything.
        Dim shown As String = Path.GetTempFileName()
        Dim viewer As String = Path.GetTempFileName()
        ' The script echoes its quoted first argument into the shown file, and chmod makes it
        ' runnable.
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > " & shown & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        OnUiThread(Sub()
                       Forms.Mainform.Import_Data(RankedFlowFile())
                       Dim flow = Forms.Displayflow
                       flow.GangaEnvironmentalFlowCalculatorHelpToolStripMenuItem.PerformClick()
                       Dim waited As Integer = 0
                       ' The viewer runs as its own process, so the test polls up to 50 times at
                       ' 100 ms, about five seconds, until the file is no longer empty.
                       While IO.File.ReadAllText(shown) = "" AndAlso waited < 50
                           Threading.Thread.Sleep(100)
                           waited += 1
                       End While
                       Dim page As String = IO.File.ReadAllText(shown).Trim()
                       ' The path the viewer gets is helpPath with backslashes turned into forward
                       ' slashes.
                       Assert.Equal(Forms.Mainform.helpPath.Replace("\", "/"), page)
                       ' Reading the page itself checks that help.html is in the program folder
                       ' and names the Calculate EFR step.
                       Assert.Contains("Calculate EFR", IO.File.ReadAllText(page))

                       flow.DisclaimerToolStripMenuItem.PerformClick()
                       Assert.True(Forms.Disclaimer.Visible)
                       flow.AboutGangaEnvironmentalFlowCalculatorToolStripMenuItem.PerformClick()
                       Assert.True(Forms.About.Visible)
                       Forms.About.ButtonOKAbout.PerformClick()
                       ' Either outcome passes, since a closed form may be disposed or only
                       ' hidden.
                       Assert.True(Forms.About.IsDisposed Or Not Forms.About.Visible)
                   End Sub)
    End Sub
End Class
