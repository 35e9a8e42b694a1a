''' <summary>
''' Removing curves, pairs and measurements from the tree, and colours by click.
''' </summary>
Public Class TreeTests

    ''' <summary>
    ''' Reads a reference list's items as strings for comparing arrays.
    ''' </summary>
    Private Shared Function Names(ByVal box As ComboBox) As String()
        Return box.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    ''' <summary>
    ''' Three measurements, each transformed, the second also with absorbance and n,k against the
    ''' first.
    ''' </summary>
    Private Shared Sub ThreeMeasurements(ByVal h As Harness)
        ' The measurements become Data 1 to 3, named one, two and three, and each gets its Single
        ' Beam and Phase.
        For Each name In New String() {"one", "two", "three"}
            h.OpenPulse(name & ".txt", 40, 10)
            h.Form.ButtonFT.PerformClick()
        Next
        ' Measurement two's Single Beam is selected, and index 0, "one", is chosen as the
        ' reference.
        h.SelectNode(1, "Single Beam")
        h.Form.ComboBox2.SelectedIndex = 0
        h.Form.ButtonAbs.PerformClick()
        h.Form.TabControl1.SelectedIndex = 1
        h.Form.ComboBox4.SelectedIndex = 0
        h.Form.ButtonNK.PerformClick()
    End Sub

    Private Shared Sub Remove(ByVal h As Harness, ByVal node As TreeNode)
        h.Form.TreeView1.SelectedNode = node
        h.Form.TSButtonRemove.PerformClick()
    End Sub

    <Fact>
    Public Sub RemovingACurveOrAPairKeepsTheOthers()
        Using h As New Harness
            ThreeMeasurements(h)
            h.SelectNode(1, "Absorbance")
            Remove(h, h.Form.TreeView1.SelectedNode)
            ' Removing the Absorbance node empties only that tab's plot list.
            Assert.Equal(New Integer() {0}, Module1.Plotorder(3))
            h.SelectNode(1, "k")
            ' Removing k also removes n: both plot lists fall back to just 0.
            Remove(h, h.Form.TreeView1.SelectedNode)
            Assert.Equal(New Integer() {0}, Module1.Plotorder(4))
            Assert.Equal(New Integer() {0}, Module1.Plotorder(5))
            h.SelectNode(1, "Phase")
            ' Removing Phase also removes Single Beam, so measurement 2 leaves both spectrum lists
            ' and only its Time Domain node remains.
            Remove(h, h.Form.TreeView1.SelectedNode)
            Assert.Equal(New Integer() {0, 1, 3}, Module1.Plotorder(1))
            Assert.Equal(New Integer() {0, 1, 3}, Module1.Plotorder(2))
            Assert.Equal(New String() {"Time Domain"}, h.Form.TreeView1.Nodes(1).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            ' Measurement two has no spectrum now, so it drops out of both reference lists.
            Assert.Equal(New String() {"one", "three"}, Names(h.Form.ComboBox2))
            Assert.Equal(New String() {"one", "three"}, Names(h.Form.ComboBox4))
            ' The time-domain plot list is untouched by all three removals.
            Assert.Equal(New Integer() {0, 1, 2, 3}, Module1.Plotorder(0))
        End Using
    End Sub

    <Fact>
    Public Sub RemovingAMeasurementKeepsTheOthersPlottedAndTheReferenceListsRight()
        Using h As New Harness
            ThreeMeasurements(h)
            ' The other measurements keep their Data indices 2 and 3, and two's absorbance stays
            ' plotted even though its reference is gone.
            Remove(h, h.Form.TreeView1.Nodes(0))
            Assert.Equal(New String() {"two", "three"}, h.Form.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            Assert.Equal(New Integer() {0, 2, 3}, Module1.Plotorder(0))
            Assert.Equal(New Integer() {0, 2, 3}, Module1.Plotorder(1))
            Assert.Equal(New Integer() {0, 2}, Module1.Plotorder(3))
            Assert.Equal(New String() {"two", "three"}, Names(h.Form.ComboBox2))
            ' Removing two as well takes its n,k away and leaves three as the only reference.
            Remove(h, h.Form.TreeView1.Nodes(0))
            Assert.Equal(New String() {"three"}, Names(h.Form.ComboBox4))
            Assert.Equal(New Integer() {0, 3}, Module1.Plotorder(2))
            Assert.Equal(New Integer() {0}, Module1.Plotorder(4))
        End Using
    End Sub

    <Fact>
    Public Sub RemovingTheLastMeasurementSelectsTheOneBeforeStillPlotted()
        Using h As New Harness
            h.OpenSpectrum("before.txt", 40, Function(i) 1.0, Function(i) 0.0)
            h.OpenPulse("last.txt", 40, 10)
            ' With before's Single Beam selected, removing the last measurement must select it
            ' again on tab 1.
            h.SelectNode(0, "Single Beam")
            Remove(h, h.Form.TreeView1.Nodes(1))
            Assert.Equal(New Integer() {0, 1}, Module1.Plotorder(1))
            Assert.Equal("before\Single Beam", h.Form.TreeView1.SelectedNode.FullPath)
            Assert.Equal(1, h.Form.TabControl1.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub RightClickOnACurveOpensTheCurveMenuForThatCurve()
        Using h As New Harness
            h.OpenPulse("first.txt", 40, 10)
            h.OpenPulse("second.txt", 40, 12)
            h.Form.TreeView1.SelectedNode = h.Form.TreeView1.Nodes(0)
            Dim curve As TreeNode = h.Form.TreeView1.Nodes(1).Nodes(0)
            Dim at As New Point(curve.Bounds.X + 2, curve.Bounds.Y + 2)
            ' The protected OnMouseDown is invoked through reflection so that the tree selects the
            ' curve under a right press, as a real click does.
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(h.Form.TreeView1, New Object() {New MouseEventArgs(MouseButtons.Right, 1, at.X, at.Y, 0)})
            h.Form.ContextMenuStrip1.Show(h.Form.TreeView1, at)
            Try
                Assert.Same(curve, h.Form.TreeView1.SelectedNode)
                Assert.True(h.Form.Context1Save.Available)
                Assert.True(h.Form.Context1Info.Available)
                Assert.True(h.Form.Context1Show.Checked)
            Finally
                ' Finally closes the menu even when an assert fails, so that it does not stay
                ' open.
                h.Form.ContextMenuStrip1.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ClickingTheShownCurveCyclesItsColourWhenSwitchedOn()
        Using h As New Harness
            h.OpenPulse("colour.txt", 40, 10)
            Dim node As TreeNode = h.Form.TreeView1.Nodes(0).Nodes(0)
            Dim click = Sub() h.CallPrivate("TreeView1_NodeMouseClick", h.Form.TreeView1, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
            ' With Graph_ChangeColor off, a click leaves colour 0; once it is on, a click moves to
            ' colour 1, and both the node's ForeColor and the parent's ImageIndex follow.
            click()
            Assert.Equal(0, Module1.Data(1).Color)
            WindowsApplication1.My.MySettings.Default.Graph_ChangeColor = True
            click()
            Assert.Equal(1, Module1.Data(1).Color)
            Assert.Equal(NodeColor(1), node.ForeColor)
            Assert.Equal(1, node.Parent.ImageIndex)
        End Using
    End Sub

End Class
