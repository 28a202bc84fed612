Imports System.Globalization
Imports System.Reflection
Imports System.Threading

' The forms draw through libgdiplus, which must not be used from two threads at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on a thread of its own, where the program's default form instances are new, and
''' answers the modal dialogs that the program opens.
''' </summary>
Friend Module TestSupport

    Friend ReadOnly Property Forms As Global.NepEflowCalculator.My.MyProject.MyForms
        Get
            Return Global.NepEflowCalculator.My.MyProject.Forms
        End Get
    End Property

    <Runtime.InteropServices.DllImport("libX11")>
    Private Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function

    Private display As IntPtr

    ''' <summary>
    ''' Waits up to ten seconds for the X display, which Xvfb may refuse for a moment, and keeps one
    ''' connection open so that Xvfb does not reset between tests. Windows Forms fails for good once
    ''' its first connection fails.
    ''' </summary>
    Private Sub WaitForDisplay()
        For tries As Integer = 1 To 50
            If display = IntPtr.Zero Then display = XOpenDisplay(IntPtr.Zero)
            If display <> IntPtr.Zero Then Exit Sub
            Thread.Sleep(200)
        Next
    End Sub

    ''' <summary>Runs test on a new STA thread and disposes the forms it left open.</summary>
    Friend Sub OnUiThread(ByVal test As Action)
        WaitForDisplay()
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Try
                                     test()
                                 Catch ex As Exception
                                     failure = ex
                                 Finally
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         f.Dispose()
                                     Next
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers each modal dialog it opens: a file dialog is accepted
    ''' with the file name set before, a message box is closed. Returns the dialogs' titles.
    ''' </summary>
    Friend Function AnsweringDialogs(ByVal action As Action) As List(Of String)
        Dim answered As New List(Of String)
        Using timer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                                           answered.Add(dialog.Text)
                                           If dialog.AcceptButton IsNot Nothing Then dialog.AcceptButton.PerformClick() Else dialog.Close()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return answered
    End Function

    ''' <summary>
    ''' Clicks the map at a pixel given in quarters of the map's height from its centre, to the
    ''' right and up. The sample subbasins fill the four quarters of a square of the map's height
    ''' around the centre, with a gap between them.
    ''' </summary>
    Friend Sub ClickMap(ByVal quartersRight As Integer, ByVal quartersUp As Integer)
        Dim map As Control = Forms.Mainform.AxMap_mainform
        Dim quarter As Integer = map.Height \ 4
        SendLeftMouse(map, "OnMouseDown", map.Width \ 2 + quartersRight * quarter, map.Height \ 2 - quartersUp * quarter)
    End Sub

    ''' <summary>Hands a left-button mouse event to a control's own handler, such as OnMouseDown.</summary>
    Friend Sub SendLeftMouse(ByVal target As Control, ByVal handler As String, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>Repaints the form and its panels now.</summary>
    Friend Sub PaintNow(ByVal f As Form)
        f.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>Writes a flow file: a header, the first month as MM/YYYY, one flow a line.</summary>
    Friend Function FlowFile(ByVal firstMonth As String, ByVal flows As IEnumerable(Of Double)) As String
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllLines(file, {"Made-up monthly flow (m3/s)", firstMonth}.Concat(flows.Select(Function(q) q.ToString("G9", CultureInfo.InvariantCulture))))
        Return file
    End Function

    ''' <summary>
    ''' Two years of 24 months whose volumes fall by one rank each month: log10 of the volume in
    ''' MCM is 3.5 for rank 1, 3 - (rank - 2) / 12 for ranks 2 to 23 and 0.75 for rank 24, so the
    ''' end segments of the duration curve are steeper than the rest.
    ''' </summary>
    Friend Function RankedFlowFile() As String
        Dim days() As Integer = {31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Return FlowFile("01/2000", Enumerable.Range(1, 24).Select(Function(rank) 10 ^ If(rank = 1, 3.5, If(rank = 24, 0.75, 3 - (rank - 2) / 12)) * 1000000.0 / (days((rank - 1) Mod 12) * 86400.0)))
    End Function

    ''' <summary>log10 MCM of RankedFlowFile at the 17 percentages, worked out by hand.</summary>
    Friend ReadOnly RankedSeventeen() As Double = {3.99875, 3.9875, 3.875, 3.375, 2.958333, 2.75, 2.541667, 2.333333, 2.125, 1.916667, 1.708333, 1.5, 1.291667, 0.875, 0.375, 0.2625, 0.25125}

    ''' <summary>Loads a flow file as data option 2 and opens the class screen.</summary>
    Friend Function ClassScreen(ByVal flowFile As String) As Global.NepEflowCalculator.Lateral_FDC1
        Forms.Mainform.Show()
        Forms.Mainform.dboption = 2
        Forms.Mainform.Import_Data(flowFile)
        PaintNow(Forms.Displayflow)
        Forms.Displayflow.CalculateEFRToolStripMenuItem.PerformClick()
        Return Forms.Lateral_FDC1
    End Function

    Friend Function SampleFile(ByVal name As String) As String
        Return Forms.Mainform.path & "GangaDat\" & name
    End Function
End Module
