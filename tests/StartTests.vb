''' <summary>
''' Checks what the main window shows as it starts and after the first time-domain file is opened
''' through its tool button. The opening test arms ChooseFile before the click, because the file box
''' is modal and blocks the click until the armed answer fills in the path.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithSixTabsEachWithAxisBoxInfoBoxAndGraph()
        Using h As New Harness
            Dim tabs = h.Form.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray()
            Assert.Equal(New String() {"Time Domain", "Single Beam", "Phase", "Absorbance", "n", "k"}, tabs)
            ' Each of the six tabs has its own SplitContainer, with the axis and info boxes on the
            ' left panel and the graph on the right.
            For Each split As SplitContainer In New SplitContainer() {h.Form.SplitContainer1, h.Form.SplitContainer2, h.Form.SplitContainer3, h.Form.SplitContainer4, h.Form.SplitContainer5, h.Form.SplitContainer6}
                Assert.Equal(1, split.Panel1.Controls.OfType(Of axisbox)().Count())
                Assert.Equal(1, split.Panel1.Controls.OfType(Of infoBox)().Count())
                Assert.Equal(1, split.Panel2.Controls.OfType(Of Plot)().Count())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OpeningATimeDomainFileFromTheToolButtonAddsItsNodeAndCurve()
        Using h As New Harness
            Harness.ChooseFile(Harness.PulseFile("sample.txt", 40, 10))
            h.Form.TSButtonOTD.PerformClick()
            Dim root As TreeNode = h.Form.TreeView1.Nodes(0)
            ' The measurement node takes the file name without its extension.
            Assert.Equal("sample", root.Text)
            Assert.Equal("Time Domain", root.Nodes(0).Text)
            Assert.Equal(New Integer() {0, 1}, Module1.Plotorder(0))
            Dim td As TDD = Module1.Data(1).TDData
            Assert.Equal(40, td.intensity.Length)
            ' The resolution is the time step between samples: 0.1 ps, as PulseFile writes it.
            Assert.Equal(0.1, td.res, 9)
            Assert.True(h.Form.graph0.Enabled)
        End Using
    End Sub

End Class
