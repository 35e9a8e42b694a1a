Imports System.Diagnostics
Imports System.Reflection

''' <summary>
''' Phase shifting on the phase graph, peak removal by dragging on the time graph, and the state
''' shown when the program starts with a project.
''' </summary>
Public Class GraphToolTests

    <Fact>
    Public Sub PhaseUpThenDownMovesEveryPhaseAndShowAllByOneTurnAndBack()
        Using h As New Harness
            h.OpenPulse("phase.txt", 64, 20)
            h.Form.ButtonFT.PerformClick()
            ' Cloned so the stored phase can change without changing the copy it is compared with.
            Dim before As Double() = CType(Module1.Data(1).FTData.phase.Clone(), Double())
            h.Form.TabControl1.SelectedIndex = 2
            ' Every phase is expected to rise by 2π; Phase Down below must undo it exactly.
            h.Form.TSButtonPhaseUP.PerformClick()
            For i As Integer = 0 To before.Length - 1
                Assert.Equal(before(i) + 2 * Math.PI, Module1.Data(1).FTData.phase(i), 9)
            Next
            ' Show All must rescale graph2 so that the shifted maximum and minimum both lie inside
            ' its Y range.
            h.Form.TSButtonShowAll.PerformClick()
            Assert.InRange(Module1.Data(1).FTData.phase.Max(), h.Form.graph2.WYmin, h.Form.graph2.WYmax)
            Assert.InRange(Module1.Data(1).FTData.phase.Min(), h.Form.graph2.WYmin, h.Form.graph2.WYmax)
            h.Form.TSButtonPhaseDown.PerformClick()
            For i As Integer = 0 To before.Length - 1
                Assert.Equal(before(i), Module1.Data(1).FTData.phase(i), 9)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RemovePeakDraggedPastTheEndDrawsAStraightLineToTheLastSample()
        Using h As New Harness
            ' The pulse at sample 35 sits under the drag, which starts at x 3.0 (sample 30) and
            ' ends at 5.0, past the last sample.
            h.OpenPulse("peak.txt", 40, 35)
            h.Form.TSButtonRemovePeak.Checked = True
            Dim g As Plot = h.Form.graph0
            h.Drag(g, 3.0, 0.0, 5.0, 0.0)
            Dim v As Double() = Module1.Data(1).TDData.intensity
            Dim slope As Double = (v(39) - v(30)) / 9
            For i As Integer = 30 To 39
                Assert.Equal(v(30) + slope * (i - 30), v(i), 9)
            Next
            ' The small slope shows that the peak at 35 was replaced, not kept.
            Assert.True(Math.Abs(slope) < 0.1)
        End Using
    End Sub

    <Fact>
    Public Sub StartedWithAProjectTheShownTabIsEnabledAndTheNodesColoured()
        Dim project As String = Harness.FreshPath("start.tds")
        Using h As New Harness
            h.OpenPulse("start.txt", 40, 10)
            Dim proj As Type = GetType(Form1).GetNestedType("Proj", BindingFlags.NonPublic)
            ' Proj is a structure, so it is boxed once here and SetValue changes that box; setting
            ' fields on an unboxed copy would leave the saved value empty.
            Dim value As ValueType = CType(Activator.CreateInstance(proj), ValueType)
            proj.GetField("Data").SetValue(value, Module1.Data)
            proj.GetField("Plotorder").SetValue(value, Module1.Plotorder)
            proj.GetField("AXLog").SetValue(value, h.Field("AXLog"))
            ' The harness closes once the file is written; the start is checked in a separate
            ' process.
            Form1.SaveToBinaryFile(value, project)
        End Using
        ' The test assembly is started under mono with the project path as its argument, relying
        ' on StartProbe.Main as the program that runs.
        Dim start As New ProcessStartInfo("mono", """" & New Uri(GetType(StartProbe).Assembly.CodeBase).LocalPath & """ """ & project & """")
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        Using child As Process = Process.Start(start)
            ' Output is read to its end before waiting, so the child never blocks on a full pipe.
            Dim report As String = child.StandardOutput.ReadToEnd() & child.StandardError.ReadToEnd()
            child.WaitForExit()
            ' The shown graph and its axis box must be enabled and the first node drawn blue.
            Assert.Contains("graph=True axis=True node=" & Color.Blue.ToArgb() & vbLf, report)
        End Using
    End Sub

End Class

''' <summary>
''' Run as a program with a project path: opens the main window as the start does, with that
''' argument, and reports the state of the shown tab and of the first node.
''' </summary>
Public Module StartProbe
    Public Sub Main()
        Dim form As New Form1
        form.Show()
        ' DoEvents processes the messages queued by Show before any state is read.
        Application.DoEvents()
        Dim index As Integer = form.TabControl1.SelectedIndex
        ' The graph is the first control in Panel2, while the axis box is found by type among
        ' Panel1's controls.
        Dim graph As Plot = CType(form.SplitContainer1.Panel2.Controls(0), Plot)
        Dim axis As axisbox = form.SplitContainer1.Panel1.Controls.OfType(Of axisbox)().First()
        Dim node As TreeNode = form.TreeView1.Nodes(0)
        Console.WriteLine("graph=" & graph.Enabled & " axis=" & axis.Enabled & " node=" & node.ForeColor.ToArgb())
        form.Dispose()
    End Sub
End Module
