''' <summary>
''' One test a job, through the handlers the main window wires to its menus and buttons.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' With Flat as reference and Half as sample, every row has a power ratio of 0.5; NoPhase
    ''' leaves every phase at zero.
    ''' </summary>
    Private Shared ReadOnly Flat As Func(Of Integer, Double) = Function(i) 1.0
    Private Shared ReadOnly Half As Func(Of Integer, Double) = Function(i) 0.5
    Private Shared ReadOnly NoPhase As Func(Of Integer, Double) = Function(i) 0.0

    <Fact>
    Public Sub OpenFTDataFromTheToolButton()
        Using h As New Harness
            ' ChooseFile arms a timer before the click, because the click opens a modal file box
            ' that returns only once the timer has typed the path and pressed Open. Row 3 of this
            ' file holds power 1 + 3 = 4 and phase 0.1 * 3 = 0.3, at 0.05 THz steps.
            Harness.ChooseFile(Harness.SpectrumFile("spectrum.txt", 40, Function(i) 1 + i, Function(i) 0.1 * i))
            h.Form.TSButtonOFT.PerformClick()
            Assert.Equal(New String() {"Single Beam", "Phase"}, h.Form.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            ' Plotorder(1) and Plotorder(2) belong to the Single Beam and Phase tabs; each
            ' expected list is 0 followed by the new measurement's index 1 in Data.
            Assert.Equal(New Integer() {0, 1}, Module1.Plotorder(1))
            Assert.Equal(New Integer() {0, 1}, Module1.Plotorder(2))
            Dim ft As FT = Module1.Data(1).FTData
            Assert.Equal(0.05, ft.res, 9)
            Assert.Equal(4.0, ft.sbs(3))
            Assert.Equal(0.3, ft.phase(3), 9)
            ' The reference list holds the measurement name, which is the file name without its
            ' extension.
            Assert.Equal(New Object() {"spectrum"}, h.Form.ComboBox2.Items.Cast(Of Object)().ToArray())
            ' Index 1 is the "Single Beam" tab, so opening a spectrum switches to it.
            Assert.Equal(1, h.Form.TabControl1.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub FourierTransformAddsSingleBeamAndPhase()
        Using h As New Harness
            h.OpenPulse("ft.txt", 40, 10)
            h.Form.ButtonFT.PerformClick()
            ' 40 samples of 0.1 ps fill 64 points: bins of 1/6.4 THz, output 0 to 5 THz.
            Dim ft As FT = Module1.Data(1).FTData
            Assert.Equal(0.15625, ft.res, 9)
            ' 33 values are 32 steps of 0.15625 THz plus the zero bin, which is half of the 64
            ' points plus one.
            Assert.Equal(33, ft.sbs.Length)
            ' The transform keeps the Time Domain node and adds its two spectra after it.
            Assert.Equal(New String() {"Time Domain", "Single Beam", "Phase"}, h.Form.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            Assert.Equal(New Integer() {0, 1}, Module1.Plotorder(1))
            Assert.Equal(1, h.Form.TabControl1.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub AbsorbanceAgainstTheChosenReference()
        Using h As New Harness
            h.OpenSpectrum("reference.txt", 40, Flat, NoPhase)
            h.OpenSpectrum("sample.txt", 40, Half, NoPhase)
            h.Form.ComboBox2.SelectedIndex = 0
            h.Form.ButtonAbs.PerformClick()
            ' Absorbance is -log10(sample / reference) = -log10(0.5 / 1), about 0.30103, on every
            ' row; row 5 is one of them.
            Assert.Equal(-Math.Log10(0.5), Module1.Data(2).ABData.abs(5), 9)
            ' Only the sample, measurement 2, gets an absorbance curve; the reference gets none.
            Assert.Equal(New Integer() {0, 2}, Module1.Plotorder(3))
            Assert.Equal("Absorbance", h.Form.TreeView1.SelectedNode.Text)
            Assert.Equal(3, h.Form.TabControl1.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub RefractiveIndexAgainstTheChosenReference()
        Using h As New Harness
            h.OpenSpectrum("reference.txt", 40, Flat, NoPhase)
            ' A 1 mm slab with n = 2 and k = 0.01, no echoes: power |T|² e^(-2kv) and phase
            ' (n - 1) v - arg T, with v = 2 pi f d / c and T the program's own surface term.
            Dim t As Double() = CType(h.CallPrivate("Refterm1", 2.0, 0.01, 0.0, 0.0F), Double())
            ' v = 2 pi f d / c with f in THz, d = 1 mm and c = 0.299792458 mm/ps; row 10, for
            ' example, gives f = 0.5 THz and v of about 10.48.
            Dim v As Func(Of Integer, Double) = Function(i) 2 * Math.PI * i * 0.05 / 0.299792458
            ' Since n - 1 = 1, the phase is v - arg T; the power is |T|^2 times e^(-2 * 0.01 * v).
            h.OpenSpectrum("slab.txt", 40, Function(i) t(0) ^ 2 * Math.Exp(-2 * 0.01 * v(i)), Function(i) v(i) - t(1))
            ' ComboBox4 picks the reference for n,k, here the first measurement.
            h.Form.ComboBox4.SelectedIndex = 0
            h.Form.ButtonNK.PerformClick()
            Dim nk As nk = Module1.Data(2).NKData
            ' Row 39 is the last row, so the n,k result must reach the end of the spectrum, as the
            ' length check of 40 also requires.
            For Each i In New Integer() {10, 20, 39}
                Assert.Equal(2.0, nk.n(i), 3)
                Assert.Equal(0.01, nk.k(i), 5)
            Next
            Assert.Equal(40, nk.k.Length)
            ' Tabs 4 and 5 are n and k, so both curves belong to the sample, measurement 2.
            Assert.Equal(New Integer() {0, 2}, Module1.Plotorder(4))
            Assert.Equal(New Integer() {0, 2}, Module1.Plotorder(5))
        End Using
    End Sub

    <Fact>
    Public Sub SaveDataWritesTheShownCurveInItsFormat()
        Using h As New Harness
            h.OpenPulse("save.txt", 40, 10)
            ' FreshPath gives a path with no file yet; the file box below is answered with it.
            Dim target As String = Harness.FreshPath("saved_TD.dat")
            Harness.ChooseFile(target)
            h.Form.TSButtonSave.PerformClick()
            ' Lines starting with "#" are the header that the save writes; the remaining lines
            ' should be one row per sample.
            Dim rows = File.ReadAllLines(target).Where(Function(l) Not l.StartsWith("#")).ToArray()
            Assert.Equal(40, rows.Length)
            ' Row 10's second comma field must match the intensity to 12 places, within the 15
            ' significant digits that the saved files keep.
            Assert.Equal(Module1.Data(1).TDData.intensity(10), CDbl(rows(10).Split(","c)(1)), 12)
        End Using
    End Sub

    <Fact>
    Public Sub CopyDataAndImageToTheClipboard()
        Using h As New Harness
            h.OpenPulse("copy.txt", 40, 10)
            h.Form.ToolStripCopyData.PerformClick()
            ' Each copied row is time, a tab, then intensity; row 10 is at 10 * 0.1 = 1 ps and is
            ' written as "1".
            Dim rows = Clipboard.GetText().Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal(40, rows.Length)
            Assert.Equal("1" & vbTab & Module1.Data(1).TDData.intensity(10), rows(10))
            ' Mono hands an image on only to other programs; reading the clipboard back must not
            ' fail on the bitmap the copy left there.
            h.Form.ToolStripCopyImage.PerformClick()
            Assert.NotNull(Clipboard.GetDataObject())
        End Using
    End Sub

    <Fact>
    Public Sub ProjectsSaveNewAndOpen()
        ' The path is made outside the Using so that the same file serves both the save and the
        ' later open.
        Dim project As String = Harness.FreshPath("job.tds")
        Using h As New Harness
            h.OpenPulse("first.txt", 40, 10)
            h.OpenPulse("second.txt", 40, 20)
            Dim second As Double() = Module1.Data(2).TDData.intensity
            Harness.ChooseFile(project)
            h.Form.TSButtonSPJ.PerformClick()
            ' Answer is armed after the save click has returned but before the New Project click,
            ' so the Dialog4 box must come from that later click; if it opened during the save,
            ' the save click would never return.
            Harness.Answer(Of Dialog4)(True)
            h.Form.TSButtonNPJ.PerformClick()
            Assert.Equal(0, h.Form.TreeView1.Nodes.Count)
            ' After a new project, Data keeps only its element 0, and measurements are numbered
            ' from 1.
            Assert.Equal(0, Module1.Data.GetUpperBound(0))
            Harness.ChooseFile(project)
            h.Form.TSButtonOPJ.PerformClick()
            Assert.Equal(New String() {"first", "second"}, h.Form.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            Assert.Equal(New Integer() {0, 1, 2}, Module1.Plotorder(0))
            ' The reopened intensities must match the saved ones exactly, not just within the
            ' AssertClose tolerance.
            Assert.Equal(second, Module1.Data(2).TDData.intensity)
        End Using
    End Sub

    <Fact>
    Public Sub GraphViewZoomsToADraggedBox()
        Using h As New Harness
            h.OpenPulse("zoom.txt", 40, 10)
            Dim g As Plot = h.Form.graph0
            ' Checking the zoom button sets the mode that GMouseDown and GMouseUp act on.
            h.Form.TSButtonZoomIn.Checked = True
            ' The drag goes from top left (1, 0.8) to bottom right (2, -0.2) in data units; the
            ' graph must sort these into min and max, and one decimal place of tolerance absorbs
            ' rounding to pixels.
            h.Drag(g, 1.0, 0.8, 2.0, -0.2)
            Assert.Equal(1.0, g.WXmin, 1)
            Assert.Equal(2.0, g.WXmax, 1)
            Assert.Equal(-0.2, g.WYmin, 1)
            Assert.Equal(0.8, g.WYmax, 1)
        End Using
    End Sub

    <Fact>
    Public Sub ReadPositionsByClickAndByDataCursor()
        Using h As New Harness
            h.OpenPulse("cursor.txt", 40, 10)
            Dim g As Plot = h.Form.graph0
            h.Form.TSButtonPos1.Checked = True
            ' In Pos1 mode the status label shows the clicked point in data units as "(x, y)".
            h.CallPrivate("GMouseDown", g, New MouseEventArgs(MouseButtons.Left, 1, g.XW2P(2.0), g.YW2P(0.5), 0))
            Dim xy = h.Form.StatusLabel1.Text.Trim("("c, ")"c).Split(","c).Select(Function(v) CDbl(v)).ToArray()
            Assert.Equal(2.0, xy(0), 1)
            Assert.Equal(0.5, xy(1), 1)
            h.Form.TSButtonPos2.Checked = True
            ' Pos2 snaps to the nearest sample: a click at 1.02 ps lands on sample 10 at 1 ps, and
            ' the status label shows its exact intensity.
            h.CallPrivate("GMouseDown", g, New MouseEventArgs(MouseButtons.Left, 1, g.XW2P(1.02), g.YW2P(0.0), 0))
            Assert.Equal("(1, " & Module1.Data(1).TDData.intensity(10) & ")", h.Form.StatusLabel1.Text)
            ' The Right key moves the data cursor one sample on, to 1.1 ps and intensity(11).
            h.CallPrivate("Form1_KeyDown", h.Form, New KeyEventArgs(Keys.Right))
            Assert.Equal(1.1, g.cursorx, 9)
            Assert.Equal(Module1.Data(1).TDData.intensity(11), g.cursory)
        End Using
    End Sub

    <Fact>
    Public Sub OffsetDragMovesTheSelectedCurve()
        Using h As New Harness
            h.OpenPulse("offset.txt", 40, 10)
            Dim g As Plot = h.Form.graph0
            h.Form.TSButtonOffset.Checked = True
            ' Pressing at y 0 and moving to y 0.5 with the button held shifts the curve by 0.5,
            ' which is stored in iShift.
            h.CallPrivate("GMouseDown", g, New MouseEventArgs(MouseButtons.Left, 1, g.XW2P(1.0), g.YW2P(0.0), 0))
            h.CallPrivate("GMouseMove", g, New MouseEventArgs(MouseButtons.Left, 0, g.XW2P(1.0), g.YW2P(0.5), 0))
            Assert.Equal(0.5, Module1.Data(1).TDData.iShift, 1)
        End Using
    End Sub

    <Fact>
    Public Sub TreeSelectsRenamesColoursShowsHeaderAndRemoves()
        Using h As New Harness
            h.OpenPulse("tree.txt", 40, 10)
            h.Form.ButtonFT.PerformClick()
            h.SelectNode(0, "Phase")
            ' Selecting the Phase node switches to tab 2, and infobox2 shows the measurement's
            ' name.
            Assert.Equal(2, h.Form.TabControl1.SelectedIndex)
            Assert.Equal("tree", h.Form.infobox2.NodeName)
            ' Rename the measurement.
            h.Form.TreeView1.SelectedNode = h.Form.TreeView1.Nodes(0)
            ' The handler is called directly with the new text, since a real label edit needs
            ' typing; both Data(1).name and the reference list change.
            h.CallPrivate("TreeView1_AfterLabelEdit", h.Form.TreeView1, New NodeLabelEditEventArgs(h.Form.TreeView1.Nodes(0), "renamed"))
            Assert.Equal("renamed", Module1.Data(1).name)
            Assert.Equal(New Object() {"renamed"}, h.Form.ComboBox2.Items.Cast(Of Object)().ToArray())
            ' Colour 3 from the menu.
            h.SelectNode(0, "Time Domain")
            h.Form.Context1C3.PerformClick()
            ' Context1C3 is the third colour, which is stored as index 2, and the tree node takes
            ' NodeColor(2).
            Assert.Equal(2, Module1.Data(1).Color)
            Assert.Equal(NodeColor(2), h.Form.TreeView1.Nodes(0).Nodes(0).ForeColor)
            ' Hide and show the curve in its graph.
            h.Form.TabControl1.SelectedIndex = 0
            ' The Opening handler runs first so that the menu reflects the selected node; the
            ' first Show click then removes the curve from Plotorder(0), and the second puts it
            ' back.
            h.CallPrivate("ContextMenuStrip1_Opening", h.Form.ContextMenuStrip1, New ComponentModel.CancelEventArgs())
            h.Form.Context1Show.PerformClick()
            Assert.Equal(New Integer() {0}, Module1.Plotorder(0))
            h.Form.Context1Show.PerformClick()
            Assert.Equal(New Integer() {0, 1}, Module1.Plotorder(0))
            ' The header, edited in Dialog3.
            Harness.WhenShown(Function(f) TypeOf f Is Dialog3,
                              Sub(f)
                                  Assert.Contains("-Time Domain Data-", CType(f, Dialog3).Header)
                                  CType(f, Dialog3).Header = "edited"
                                  CType(f, Dialog3).OK_Button.PerformClick()
                              End Sub)
            ' Dialog3 is modal, so its answer was armed before this click; the header it shows
            ' must contain the time-domain heading.
            h.Form.Context1Info.PerformClick()
            Assert.Equal("edited", Module1.Data(1).TDData.header)
            ' Remove the measurement.
            h.Form.TreeView1.SelectedNode = h.Form.TreeView1.Nodes(0)
            h.Form.TSButtonRemove.PerformClick()
            ' Removing the only measurement empties the tree and leaves just 0 in the Single Beam
            ' plot list.
            Assert.Equal(0, h.Form.TreeView1.Nodes.Count)
            Assert.Equal(New Integer() {0}, Module1.Plotorder(1))
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxAndExit()
        Using h As New Harness
            Dim title As String = Nothing
            Harness.WhenShown(Function(f) TypeOf f Is AboutBox1,
                              Sub(f)
                                  title = CType(f, AboutBox1).LabelProductName.Text & " " & CType(f, AboutBox1).LabelVersion.Text
                                  CType(f, AboutBox1).OKButton.PerformClick()
                              End Sub)
            h.Form.ToolStripAbout.PerformClick()
            ' The About box reads its product name and version from the running assembly.
            Assert.Equal("WindowsApplication1 Version 1.0.0.0", title)
            h.Form.ToolStripExit.PerformClick()
            ' Exit hides the window; Harness.Dispose still disposes it afterwards.
            Assert.False(h.Form.Visible)
        End Using
    End Sub

End Class
