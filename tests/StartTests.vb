Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithSixTabsEachWithAxisBoxInfoBoxAndGraph()
        Using h As New Harness
            Dim tabs = h.Form.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray()
            Assert.Equal(New String() {"Time Domain", "Single Beam", "Phase", "Absorbance", "n", "k"}, tabs)
            For Each split As SplitContainer In New SplitContainer() {h.Form.SplitContainer1, h.Form.SplitContainer2, h.Form.SplitContainer3, h.Form.SplitContainer4, h.Form.SplitContainer5, h.Form.SplitContainer6}
                Assert.Equal(1, split.Panel1.Controls.OfType(Of axisbox)().Count())
                Assert.Equal(1, split.Panel1.Controls.OfType(Of infoBox)().Count())
                Assert.Equal(1, split.Panel2.Controls.OfType(Of Plot)().Count())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OpeningATimeDomainFileAddsItsNodeAndCurve()
        Dim text As String = "# test" & vbLf
        For i As Integer = 0 To 39
            text &= i * 0.1 & "," & Math.Sin(i) & vbLf
        Next
        Dim file As String = Harness.TempFile("sample.txt", text)
        Using h As New Harness
            h.CallPrivate("OpenTDD", New Object() {New String() {file}})
            Dim root As TreeNode = h.Form.TreeView1.Nodes(0)
            Assert.Equal("sample", root.Text)
            Assert.Equal("Time Domain", root.Nodes(0).Text)
            Assert.Equal(1, Module1.Plotorder(0).GetUpperBound(0))
            Dim td As TDD = Module1.Data(Module1.Plotorder(0)(1)).TDData
            Assert.Equal(40, td.intensity.Length)
            Assert.Equal(Math.Sin(2), td.intensity(2), 12)
            Assert.Equal(0.1, td.res, 9)
        End Using
    End Sub

End Class
