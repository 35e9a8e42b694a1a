Imports System.Drawing.Printing

Public Class PrintTests

    ''' <summary>
    ''' Prints the shown graph onto a 1100 x 850 bitmap with margins of 50 all round, as the
    ''' preview does.
    ''' </summary>
    Private Shared Function PrintPage(ByVal h As Harness) As Bitmap
        ' The page is 1100 x 850, and the margin rectangle runs from 50 to 1050 across and from 50
        ' to 800 down.
        Dim page As New Bitmap(1100, 850)
        Using g As Graphics = Graphics.FromImage(page)
            g.Clear(Color.White)
            ' The document is passed as the sender with a preview controller, so the handler draws
            ' into the bitmap's Graphics, not onto a printer.
            Dim document As New PrintDocument With {.PrintController = New PreviewPrintController}
            h.CallPrivate("pd_PrintPage", document, New PrintPageEventArgs(g, New Rectangle(50, 50, 1000, 750), New Rectangle(0, 0, 1100, 850), Nothing))
        End Using
        Return page
    End Function

    Private Shared Function IsBlue(ByVal c As Color) As Boolean
        ' This is a loose test for the curve's blue, which tolerates antialiased shades.
        Return c.B > 150 AndAlso c.R < 120 AndAlso c.G < 120
    End Function

    Private Shared Function IsBlack(ByVal page As Bitmap, ByVal x As Integer, ByVal y As Integer) As Boolean
        ' Looks at x - 1 through x + 1, so a frame line one pixel off still counts as black.
        Return Enumerable.Range(x - 1, 3).Any(Function(i) page.GetPixel(i, y).GetBrightness() < 0.3)
    End Function

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub DrawsFrameCurvesAndTheChosenLegend(ByVal legend As Integer)
        Using h As New Harness
            h.OpenPulse("print.txt", 40, 10)
            WindowsApplication1.My.MySettings.Default.Print_Legend = legend
            Dim page As Bitmap = PrintPage(h)
            ' Plot box: left edge at margin + 100, from 50 below the top margin.
            Assert.True(IsBlack(page, 150, 400))
            Dim curve As Integer = 0
            ' Scans inside the plot box on every second pixel; more than 20 blue hits show that a
            ' curve was drawn.
            For x As Integer = 160 To 790 Step 2
                For y As Integer = 110 To 590 Step 2
                    If IsBlue(page.GetPixel(x, y)) Then curve += 1
                Next
            Next
            Assert.True(curve > 20)
            ' Legend entry: right of the plot box (1) or below it (2).
            Assert.Equal(legend = 1, IsBlue(page.GetPixel(840, 120)))
            Assert.Equal(legend = 2, IsBlue(page.GetPixel(190, 685)))
        End Using
    End Sub

    <Fact>
    Public Sub ACurveOfCoarseStepsStartsAtTheLeftEdgeOfTheShownRange()
        Using h As New Harness
            ' 200 samples 2 ps apart, shown from 100 ps: the curve reaches the plot box's left edge.
            h.CallPrivate("OpenTDD", New Object() {New String() {Harness.TempFile("coarse.txt", "# coarse" & vbLf & String.Join(vbLf, Enumerable.Range(0, 200).Select(Function(i) (i * 2) & "," & Str(Math.Sin(i / 10.0)).Trim())) & vbLf)}})
            h.Form.graph0.WXmin = 100
            WindowsApplication1.My.MySettings.Default.Print_Legend = 0
            Dim page As Bitmap = PrintPage(h)
            ' Column 156 lies just inside the frame at 150, so blue there means the curve starts
            ' at the left edge.
            Assert.True(Enumerable.Range(100, 650).Any(Function(y) IsBlue(page.GetPixel(156, y))))
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyOrReversedRangeOrALogAxisFromZeroDrawsNothingAndSaysDataRangeError()
        Using h As New Harness
            h.OpenPulse("range.txt", 40, 10)
            Dim g As Plot = h.Form.graph0
            ' The cases build on each other: equal x limits, then reversed x limits, then a log
            ' axis with both minimums at 0.
            Dim cases As New List(Of Action) From {
                Sub() g.WXmin = g.WXmax,
                Sub() g.WXmin = g.WXmax + 1,
                Sub()
                    g.WXmin = 0
                    g.WYmin = 0
                    g.Logplot = True
                End Sub}
            For Each breakRange As Action In cases
                breakRange()
                ' The message box is armed before printing, because printing raises it and it
                ' would block; its text is collected.
                Dim said As List(Of String) = Harness.CloseMessageBox()
                Dim page As Bitmap = PrintPage(h)
                Assert.Equal(New String() {"Data Range Error"}, said.ToArray())
                ' White at the frame and inside the plot area shows that nothing was drawn.
                Assert.True(page.GetPixel(150, 400).GetBrightness() > 0.99 AndAlso page.GetPixel(550, 100).GetBrightness() > 0.99)
            Next
        End Using
    End Sub

End Class
