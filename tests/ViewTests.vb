Imports System.Reflection

''' <summary>
''' The graph view: zoom, history, show all, typed limits and offsets.
''' </summary>
Public Class ViewTests

    ''' <summary>
    ''' Types value into box (0 X min, 1 X max, 2 Y min, 3 Y max) of an axis box and presses Enter
    ''' there: the key's messages go to the focused box, with the main window previewing them.
    ''' Returns the box's text after Enter.
    ''' </summary>
    Private Shared Function Type(ByVal axis As axisbox, ByVal box As Integer, ByVal value As String)
        ' The TextBoxes are picked by their order in the axis box's Controls collection, so the
        ' box index only holds while the controls keep that order.
        Dim target As TextBox = axis.Controls.OfType(Of TextBox)().ToArray()(box)
        target.Text = value
        target.Focus()
        ' The key arrives as a WM_KEYDOWN (&H100) for Enter followed by a WM_CHAR (&H102) for
        ' carriage return, as a real keystroke would.
        For Each key In New Message() {Message.Create(target.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero), Message.Create(target.Handle, &H102, New IntPtr(13), IntPtr.Zero)}
            ' A message that PreProcessMessage does not consume is handed to the box's own
            ' WndProc, which is protected and so must be reached through reflection.
            If Not target.PreProcessMessage(key) Then GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {key})
        Next
        ' The handler may rewrite the box, so the returned text shows whether the typed value was
        ' kept or replaced.
        Return target.Text
    End Function

    <Fact>
    Public Sub ZoomOutPreviousViewWheelAndArrowKeys()
        Using h As New Harness
            h.OpenPulse("view.txt", 40, 10)
            Dim g As Plot = h.Form.graph0
            h.Form.TSButtonShowAll.PerformClick()
            Dim all As Double() = {g.WXmin, g.WXmax, g.WYmin, g.WYmax}
            h.Form.TSButtonZoomIn.Checked = True
            ' Zooming in to the dragged box leaves a view from 1 to 2 in X, which is what the
            ' first Zoom Back returns to.
            h.Drag(g, 1, 0.5, 2, 0)
            h.Form.TSButtonZoomIn.Checked = False
            h.Form.TSButtonZoomOut.Checked = True
            ' A box half the view wide doubles the view about the box's centre.
            h.Drag(g, 1.25, 0.375, 1.75, 0.125)
            ' The box spans 1.25 to 1.75, so its centre is 1.5 and its width is half of the span
            ' 1; doubling the span of 1 about 1.5 gives 0.5 to 2.5.
            Assert.Equal(0.5, g.WXmin, 1)
            Assert.Equal(2.5, g.WXmax, 1)
            h.Form.TSButtonZoomBack.PerformClick()
            Assert.Equal(1.0, g.WXmin, 1)
            Assert.Equal(2.0, g.WXmax, 1)
            ' A second Zoom Back steps past the zoom-in and restores the Show All limits.
            h.Form.TSButtonZoomBack.PerformClick()
            Assert.Equal(all, New Double() {g.WXmin, g.WXmax, g.WYmin, g.WYmax})
            ' The wheel zooms about the pointer, the arrows pan by the offset step.
            h.CallPrivate("GMouseWheel", g, New MouseEventArgs(MouseButtons.None, 0, g.XW2P(all(0)), g.YW2P(all(2)), 120))
            Assert.Equal(all(0), g.WXmin, 6)
            Assert.Equal(all(0) + (all(1) - all(0)) * 0.95, g.WXmax, 6)
            Dim span As Double = g.WXmax - g.WXmin
            ' The Left key moves both X limits up by 5 percent of the current span.
            h.CallPrivate("Form1_KeyDown", h.Form, New KeyEventArgs(Keys.Left))
            Assert.Equal(all(0) + span * 0.05, g.WXmin, 6)
            ' Dragging with the hand moves the view against the pointer.
            Dim left As Double = g.WXmin
            h.Form.TSButtonHand.Checked = True
            h.CallPrivate("GMouseDown", g, New MouseEventArgs(MouseButtons.Left, 1, g.XW2P(2.0), g.YW2P(0.0), 0))
            ' The pointer moves from X 2 to X 1, one world unit to the left, so the view's left
            ' limit rises by one unit.
            h.CallPrivate("GMouseMove", g, New MouseEventArgs(MouseButtons.Left, 0, g.XW2P(1.0), g.YW2P(0.0), 0))
            Assert.Equal(left + 1, g.WXmin, 1)
        End Using
    End Sub

    <Fact>
    Public Sub TheLogAxisLeavesOutPowersAt0()
        Using h As New Harness
            ' A blocked beam: every sample 0, so every power of its transform is 0.
            h.CallPrivate("OpenTDD", New Object() {New String() {Harness.TempFile("blocked.txt", "# blocked" & vbLf & String.Join(vbLf, Enumerable.Range(0, 40).Select(Function(i) Str(i * 0.1).Trim() & ",0")) & vbLf)}})
            h.Form.ButtonFT.PerformClick()
            Assert.Equal(1, h.Form.TabControl1.SelectedIndex)
            Using image As New Bitmap(h.Form.graph1.Width, h.Form.graph1.Height)
                ' No assertion follows: the test passes as long as drawing the log-scaled spectrum
                ' completes without an exception.
                h.Form.graph1.DrawToBitmap(image, h.Form.graph1.ClientRectangle)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ShowAllFitsLinearAndLogAxesWithTheirMargins()
        Using h As New Harness
            h.OpenSpectrum("small.txt", 40, Function(i) 2.0, Function(i) 0.0)
            h.OpenSpectrum("large.txt", 40, Function(i) 50.0, Function(i) 1.0)
            h.Form.TSButtonShowAll.PerformClick()
            ' The amplitudes are 2 and 50. They fit with a 20 percent margin as factors, 2 × 0.8 =
            ' 1.6 and 50 × 1.2 = 60.
            Assert.Equal(1.6, h.Form.graph1.WYmin, 9)
            Assert.Equal(60.0, h.Form.graph1.WYmax, 9)
            h.Form.TabControl1.SelectedIndex = 2
            h.Form.TSButtonShowAll.PerformClick()
            ' The phases are 0 and 1. They fit with an additive margin of 5 percent of the range,
            ' giving -0.05 to 1.05.
            Assert.Equal(-0.05, h.Form.graph2.WYmin, 9)
            Assert.Equal(1.05, h.Form.graph2.WYmax, 9)
            Assert.Equal(1.95, h.Form.graph2.WXmax, 9)
        End Using
    End Sub

    <Fact>
    Public Sub TypedLimitsAreTakenOrRefusedWhenReversedOrNotAbove0OnALogAxis()
        Using h As New Harness
            h.OpenPulse("typed.txt", 40, 10)
            Type(h.Form.axisbox0, 1, "3")
            Assert.Equal(3.0, h.Form.graph0.WXmax)
            ' A typed X min of 4 is above the X max of 3, so it is refused and both the graph and
            ' the box keep 0.
            Type(h.Form.axisbox0, 0, "4")
            Assert.Equal(0.0, h.Form.graph0.WXmin)
            Assert.Equal(0.0, h.Form.axisbox0.Xmin)
            ' Text that is not a number is replaced by the box's current value.
            Assert.Equal("0", Type(h.Form.axisbox0, 0, "abc"))
            Assert.Equal(0.0, h.Form.axisbox0.Xmin)
            h.OpenSpectrum("log.txt", 40, Function(i) 2.0, Function(i) 0.0)
            Dim bottom As Double = h.Form.graph1.WYmin
            ' A Y min of 0 cannot sit on the spectrum's log axis, so the previous bottom stays.
            Type(h.Form.axisbox1, 2, "0")
            Assert.Equal(bottom, h.Form.graph1.WYmin)
            Assert.Equal(bottom, h.Form.axisbox1.Ymin)
        End Using
    End Sub

    <Fact>
    Public Sub OffsetsStackPlusAndMinusClampedAndReset()
        Using h As New Harness
            h.OpenPulse("a.txt", 40, 10)
            h.OpenPulse("b.txt", 40, 10)
            h.OpenPulse("c.txt", 40, 10)
            Dim g As Plot = h.Form.graph0
            Dim shifts = Function() Enumerable.Range(1, 3).Select(Function(i) Module1.Data(i).TDData.iShift).ToArray()
            ' One offset step is 5 percent of the view height. Each press of the plus button
            ' shifts trace k by k − 1 steps.
            Dim step1 As Double = (g.WYmax - g.WYmin) * 0.05
            h.Form.TSButtonOffsetPlus.PerformClick()
            Assert.Equal(New Double() {0, step1, 2 * step1}, shifts())
            Dim step2 As Double = (g.WYmax - g.WYmin) * 0.05
            h.Form.TSButtonOffsetMinus.PerformClick()
            ' Two presses of the minus button bring the shifts to 0 and stop there rather than
            ' going negative.
            h.Form.TSButtonOffsetMinus.PerformClick()
            Assert.Equal(New Double() {0, 0, 0}, shifts())
            h.Form.TSButtonOffsetPlus.PerformClick()
            Assert.NotEqual(0.0, shifts()(2))
            ' Reset clears every shift, including the nonzero one left by the last press of the
            ' plus button.
            h.Form.TSButtonOffsetRes.PerformClick()
            Assert.Equal(New Double() {0, 0, 0}, shifts())
        End Using
    End Sub

End Class
