''' <summary>
''' Saving and reading back each data format, and projects.
''' </summary>
Public Class DataAndProjectTests

    Private Shared Function Numbers(ByVal file As String) As Double()()
        ' Lines starting with "#" are dropped and the rest split on commas. CDbl follows the
        ' current culture, so this is called only after the culture is put back.
        Return System.IO.File.ReadAllLines(file).Where(Function(l) Not l.StartsWith("#")).Select(Function(l) l.Split(","c).Select(Function(v) CDbl(v)).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub EachFormatSavesAndReadsBack()
        Using h As New Harness
            h.OpenSpectrum("reference.txt", 40, Function(i) 1.0, Function(i) 0.0)
            ' A rising power and phase give absorbance and n,k that differ from point to point, so
            ' a shifted or swapped column would not match.
            h.OpenSpectrum("sample.txt", 40, Function(i) 1 + 0.01 * i, Function(i) 0.02 * i)
            h.Form.ComboBox2.SelectedIndex = 0
            h.Form.ButtonAbs.PerformClick()
            h.Form.TabControl1.SelectedIndex = 1
            h.Form.ComboBox4.SelectedIndex = 0
            h.Form.ButtonNK.PerformClick()
            ' The pulse becomes Data(3), the time-domain entry saved below.
            h.OpenPulse("pulse.txt", 40, 10)
            Dim sample As Spectrum = Module1.Data(2)
            Dim td As String = Harness.FreshPath("pulse_TD.dat")
            Dim ft As String = Harness.FreshPath("sample_FT.dat")
            Dim ab As String = Harness.FreshPath("sample_ABS.dat")
            Dim nk As String = Harness.FreshPath("sample_nk.dat")
            ' Saved where a comma is the decimal mark, the numbers still take a point.
            Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            ' Under de-DE a comma is the decimal mark, so a save that followed the culture would
            ' split into extra columns when read back.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            ' The second argument matches the entry each read-back is compared with: 3 the pulse,
            ' 2 the sample.
            h.CallPrivate("TDFileSave", td, 3)
            h.CallPrivate("FTFileSave", ft, 2)
            h.CallPrivate("ABFileSave", ab, 2)
            h.CallPrivate("NKFileSave", nk, 2)
            Threading.Thread.CurrentThread.CurrentCulture = culture

            ' The reread pulse becomes Data(4) and, below, the reread FT Data(5).
            h.CallPrivate("OpenTDD", New Object() {New String() {td}})
            Harness.AssertClose(Module1.Data(3).TDData.intensity, Module1.Data(4).TDData.intensity)
            Assert.Equal(Module1.Data(3).TDData.res, Module1.Data(4).TDData.res, 9)

            h.CallPrivate("OpenFT", New Object() {New String() {ft}})
            Harness.AssertClose(sample.FTData.sbs, Module1.Data(5).FTData.sbs)
            Harness.AssertClose(sample.FTData.phase, Module1.Data(5).FTData.phase)

            Dim abRows = Numbers(ab)
            Harness.AssertClose(sample.ABData.abs, abRows.Select(Function(r) r(1)).ToArray())
            ' Column 0 holds the frequency: row 7 at a step of 0.05 is 0.35.
            Assert.Equal(0.05 * 7, abRows(7)(0), 9)

            Dim nkRows = Numbers(nk)
            Harness.AssertClose(sample.NKData.n, nkRows.Select(Function(r) r(1)).ToArray())
            Harness.AssertClose(sample.NKData.k, nkRows.Select(Function(r) r(2)).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AProjectReopensWithItsCurvesPlotOrderAndZoomHistory()
        Dim project As String = Harness.FreshPath("history.tds")
        Using h As New Harness
            h.OpenPulse("first.txt", 40, 10)
            h.OpenPulse("second.txt", 40, 20)
            h.Form.ButtonFT.PerformClick()
            h.Form.TabControl1.SelectedIndex = 0
            h.Form.graph0.WXmin = 1
            h.Form.graph0.WXmax = 2
            ' After this zoom, WXmin is expected to be 1.25: the 1 to 2 span halved around 1.5.
            h.CallPrivate("ExpandGraph", 1.5, 0.0, 0.5)
            Dim history = CType(h.Field("AXLog"), Double(,)())
            ' The (0, 0) history is kept to compare after the project is reopened.
            Dim zooms As Double() = history(0, 0)
            Harness.ChooseFile(project)
            h.Form.TSButtonSPJ.PerformClick()

            ' Dialog4 answered yes confirms replacing the loaded data with the project.
            Harness.Answer(Of Dialog4)(True)
            Harness.ChooseFile(project)
            h.Form.TSButtonOPJ.PerformClick()
            Assert.Equal(New String() {"first", "second"}, h.Form.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            Assert.Equal(New String() {"Time Domain", "Single Beam", "Phase"}, h.Form.TreeView1.Nodes(1).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            ' The FT ran only for the selected second file, so graph 1's order holds only entry 2.
            Assert.Equal(New Integer() {0, 1, 2}, Module1.Plotorder(0))
            Assert.Equal(New Integer() {0, 2}, Module1.Plotorder(1))
            Assert.Equal(zooms, CType(h.Field("AXLog"), Double(,)())(0, 0))
            Assert.Equal(1.25, h.Form.graph0.WXmin, 9)
            h.Form.TabControl1.SelectedIndex = 0
            h.Form.TSButtonZoomBack.PerformClick()
            ' Zoom back must land on the second-to-last saved entry, so the reopened history
            ' itself is checked, not just the current view.
            Assert.Equal(zooms(zooms.Length - 2), h.Form.graph0.WXmin, 9)
        End Using
    End Sub

    Private Shared Sub Drop(ByVal target As Control, ByVal file As String)
        ' OnDragEnter and OnDragDrop are protected, so they are called by reflection with one
        ' shared argument; Copy left in Effect shows that the drop was accepted.
        Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        For Each raise In New String() {"OnDragEnter", "OnDragDrop"}
            GetType(Control).GetMethod(raise, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {drop})
        Next
        Assert.Equal(DragDropEffects.Copy, drop.Effect)
    End Sub

    <Fact>
    Public Sub AProjectDroppedOnTheAbsorbanceNOrKTabOpensOnceAsked()
        Dim project As String = Harness.FreshPath("dropped.tds")
        Using h As New Harness
            Dim names = Function() h.Form.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
            h.OpenPulse("dropped.txt", 40, 10)
            Harness.ChooseFile(project)
            h.Form.TSButtonSPJ.PerformClick()
            ' On the absorbance, n and k tabs, an extra pulse is added each time and the dropped
            ' project then replaces everything, leaving only "dropped".
            For Each page As TabPage In New TabPage() {h.Form.TabPage5, h.Form.TabPage6, h.Form.TabPage7}
                h.OpenPulse("extra.txt", 40, 12)
                Assert.True(page.AllowDrop, page.Text)
                Harness.Answer(Of Dialog4)(True)
                Drop(page, project)
                Assert.Equal(New String() {"dropped"}, names())
            Next
            ' Cancelled, or a file that is no project, the loaded data stays; a type that the file
            ' names and no project holds is not even made.
            h.OpenPulse("extra.txt", 40, 12)
            ' Answered no, the drop onto the tree leaves both curves in place.
            Harness.Answer(Of Dialog4)(False)
            Drop(h.Form.TreeView1, project)
            Assert.Equal(New String() {"dropped", "extra"}, names())
            Dim other As String = Harness.FreshPath("other.tds")
            ' A file holding a NotAProjectPart is read as a project and must be refused.
            Form1.SaveToBinaryFile(New NotAProjectPart, other)
            Harness.Answer(Of Dialog4)(True)
            Dim said As List(Of String) = Harness.CloseMessageBox()
            Drop(h.Form.TreeView1, other)
            Assert.Equal(New String() {"Can not open" & other}, said.ToArray())
            ' Made still False means the file was refused before any NotAProjectPart was built.
            Assert.False(NotAProjectPart.Made)
            Assert.Equal(New String() {"dropped", "extra"}, names())
            Assert.Equal(New Integer() {0, 1, 2}, Module1.Plotorder(0))
        End Using
    End Sub

    <Fact>
    Public Sub NewProjectAskedAndCancelledKeepsTheData()
        Using h As New Harness
            h.OpenPulse("kept.txt", 40, 10)
            Harness.Answer(Of Dialog4)(False)
            ' Answered no, the data stays; answered yes below, the tree empties, Plotorder(0) is
            ' back to {0} and graph0 is disabled.
            h.Form.ToolStripMenuNewProject.PerformClick()
            Assert.Equal(1, h.Form.TreeView1.Nodes.Count)
            Assert.Equal(New Integer() {0, 1}, Module1.Plotorder(0))
            Harness.Answer(Of Dialog4)(True)
            h.Form.ToolStripMenuNewProject.PerformClick()
            Assert.Equal(0, h.Form.TreeView1.Nodes.Count)
            Assert.Equal(New Integer() {0}, Module1.Plotorder(0))
            Assert.False(h.Form.graph0.Enabled)
        End Using
    End Sub

End Class

''' <summary>
''' A serializable type that no project holds; Made tells whether reading a file built one.
''' </summary>
<Serializable>
Public Class NotAProjectPart
    ''' <summary>
    ''' Shared, so the test can read it without the instance the read builds; Done sets it once such
    ''' an object has been deserialized.
    ''' </summary>
    Public Shared Made As Boolean
    <Runtime.Serialization.OnDeserialized>
    Private Sub Done(ByVal context As Runtime.Serialization.StreamingContext)
        Made = True
    End Sub
End Class
