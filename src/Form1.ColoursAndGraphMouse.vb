' Handles the dataset colour menu, the header info dialog and mouse dragging on the six graph
' controls. MakeColorBMP fills ColorBMP with one swatch per NodeColor entry for the eight colour
' menu items. Clicking one of those items stores its Tag as the selected dataset's Color and
' recolours its tree nodes. GMouseDown records mouseStart and lastMouse, which GMouseMove then
' updates on every step of a drag. Depending on the checked toolbar button, a drag draws a
' selection frame, changes the current tab's shift value, or pans through MoveGraph, with the
' graphs reached late-bound through sender.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a 16×16 swatch for each NodeColor index 0 to 7 and assigns them in order, so menu
    ''' item Context1CN shows NodeColor(N-1).
    ''' </summary>
    Private Sub MakeColorBMP()
        Dim i As Integer
        Dim bit As Bitmap
        Dim g As Graphics
        Dim nodeCB As SolidBrush
        For i = 0 To 7
            bit = New Bitmap(16, 16)
            g = Graphics.FromImage(bit)
            nodeCB = New SolidBrush(NodeColor(i))
            g.FillRectangle(nodeCB, 0, 0, 15, 15)
            ColorBMP(i) = bit
            ' The bitmaps stay alive for the menu items to display; the Graphics and brush are
            ' released.
            g.Dispose()
            nodeCB.Dispose()
        Next
        Context1C1.Image = ColorBMP(0)
        Context1C2.Image = ColorBMP(1)
        Context1C3.Image = ColorBMP(2)
        Context1C4.Image = ColorBMP(3)
        Context1C5.Image = ColorBMP(4)
        Context1C6.Image = ColorBMP(5)
        Context1C7.Image = ColorBMP(6)
        Context1C8.Image = ColorBMP(7)
    End Sub

    ''' <summary>
    ''' The clicked item's Tag serves both as the NodeColor index and as the tree image index, so
    ''' each item's Tag must match its position. The dataset is found through the selected node's
    ''' Tag.
    ''' </summary>
    Private Sub Context1C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Context1C1.Click, Context1C2.Click, Context1C3.Click, Context1C4.Click, Context1C5.Click, Context1C6.Click, Context1C7.Click, Context1C8.Click
        Dim node As TreeNode
        Data(TreeView1.SelectedNode.Tag).Color = sender.tag
        ' Whether the dataset node (level 0) or one of its children is selected, the dataset node
        ' and all its children receive the colour.
        If TreeView1.SelectedNode.Level = 0 Then
            TreeView1.SelectedNode.ImageIndex = sender.tag
            TreeView1.SelectedNode.SelectedImageIndex = sender.tag
            TreeView1.SelectedNode.ForeColor = NodeColor(sender.tag)
            For Each node In TreeView1.SelectedNode.Nodes
                node.ForeColor = NodeColor(sender.tag)
            Next
        Else
            TreeView1.SelectedNode.Parent.ImageIndex = sender.tag
            TreeView1.SelectedNode.Parent.SelectedImageIndex = sender.tag
            TreeView1.SelectedNode.Parent.ForeColor = NodeColor(sender.tag)
            For Each node In TreeView1.SelectedNode.Parent.Nodes
                node.ForeColor = NodeColor(sender.tag)
            Next
        End If
        graph(TabControl1.SelectedIndex).Refresh()
    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Context1Info.Click
        Dialog3.StartPosition = FormStartPosition.Manual
        ' Places the dialog a third of the way into the form's spare room. For example, a form at
        ' Left 100 and 900 wide with a 300-wide dialog gives Left = 100 + 600 \ 3 = 300.
        Dialog3.Left = Me.Left + (Me.Width - Dialog3.Width) \ 3
        Dialog3.Top = Me.Top + (Me.Height - Dialog3.Height) \ 3
        Dialog3.Owner = Me
        ' The node text picks DataSrc: 0 for time domain, 1 for single beam or phase, 2 for
        ' absorbance, 3 for n or k. Any other text leaves the dialog's previous DataNo, DataSrc
        ' and Header unchanged.
        Select Case TreeView1.SelectedNode.Text
            Case "Time Domain"
                Dialog3.DataNo = TreeView1.SelectedNode.Tag
                Dialog3.DataSrc = 0
                Dialog3.Header = Data(TreeView1.SelectedNode.Tag).TDData.header
            Case "Single Beam", "Phase"
                Dialog3.DataNo = TreeView1.SelectedNode.Tag
                Dialog3.DataSrc = 1
                Dialog3.Header = Data(TreeView1.SelectedNode.Tag).FTData.header
            Case "Absorbance"
                Dialog3.DataNo = TreeView1.SelectedNode.Tag
                Dialog3.DataSrc = 2
                Dialog3.Header = Data(TreeView1.SelectedNode.Tag).ABData.header
            Case "n", "k"
                Dialog3.DataNo = TreeView1.SelectedNode.Tag
                Dialog3.DataSrc = 3
                Dialog3.Header = Data(TreeView1.SelectedNode.Tag).NKData.header
        End Select
        Dialog3.ShowDialog()

    End Sub

    Private Sub GMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles graph0.MouseDown, graph1.MouseDown, graph2.MouseDown, graph3.MouseDown, graph4.MouseDown, graph5.MouseDown

        ' Only the left button starts a drag. Pos1 reports the world coordinates of the click, and
        ' Pos2 snaps a cursor to a data point.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseStart = e.Location
            lastMouse = mouseStart
            If TSButtonPos1.Checked = True Then StatusLabel1.Text = "(" & sender.XP2W(e.Location.X) & ", " & sender.YP2W(e.Location.Y) & ")"
            If TSButtonPos2.Checked = True Then
                ' The cursor is only placed when the shown tab matches the selected data node.
                ' FindnearX sets cposition from the clicked x, and calccpos gives the (x, y) pair
                ' shown in the status bar and drawn as the graph's cursor.
                If TabControl1.SelectedTab.Text = TreeView1.SelectedNode.Text Then
                    Dim sel As Integer = TabControl1.SelectedIndex
                    Dim j As Integer = TreeView1.SelectedNode.Tag
                    cposition = FindnearX(sender.XP2W(e.Location.X), sel, j)
                    Dim pointpos() As Double = calccpos(sel, j)
                    StatusLabel1.Text = "(" & pointpos(0) & ", " & pointpos(1) & ")"
                    sender.cursorx = pointpos(0)
                    sender.cursory = pointpos(1)
                    sender.csshow = True
                    sender.refresh()
                End If
            End If

        End If

    End Sub

    Private Sub GMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles graph0.MouseMove, graph1.MouseMove, graph2.MouseMove, graph3.MouseMove, graph4.MouseMove, graph5.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Ignores moves that don't change position since the last step, and moves with no
            ' recorded start.
            If e.Location = lastMouse Or mouseStart = Nothing Then Exit Sub
            If TSButtonZoomIn.Checked Or TSButtonZoomOut.Checked Or TSButtonRemovePeak.Checked Then
                Dim r, q As Point
                Dim rectSize As New Rectangle
                ' DrawReversibleFrame uses screen coordinates and inverts pixels, so redrawing the
                ' previous frame erases it before the new one is drawn. For example, start (10,10)
                ' and last (50,40) erase a 40×30 frame.
                r = sender.PointToScreen(mouseStart)
                q = sender.PointToScreen(lastMouse)

                rectSize.Location = r
                rectSize.Width = q.X - r.X
                rectSize.Height = q.Y - r.Y

                ControlPaint.DrawReversibleFrame(rectSize, Color.White, FrameStyle.Dashed)

                q = sender.PointToScreen(e.Location)
                rectSize.Width = q.X - r.X
                rectSize.Height = q.Y - r.Y
                ControlPaint.DrawReversibleFrame(rectSize, Color.White, FrameStyle.Dashed)
                lastMouse = e.Location
            Else
                If TSButtonOffset.Checked Then
                    Dim y1, y2 As Double
                    y1 = sender.YP2W(mouseStart.Y)
                    y2 = sender.YP2W(e.Location.Y)

                    Dim lastY1 As Double
                    lastY1 = sender.YP2W(lastMouse.Y)

                    ' Only the change since lastMouse is applied, so the shift builds up over the
                    ' drag. Single beam scales by the ratio instead: lastY1 = 2 and y2 = 3
                    ' multiply sShift by 1.5.
                    Select Case TabControl1.SelectedIndex
                        Case 0 'Time Domain
                            Data(TreeView1.SelectedNode.Tag).TDData.iShift += y2 - lastY1
                        Case 1 'Single Beam
                            Data(TreeView1.SelectedNode.Tag).FTData.sShift *= (y2 / lastY1)
                        Case 2 'Phase
                            Data(TreeView1.SelectedNode.Tag).FTData.pShift += y2 - lastY1
                        Case 3 'Absorbance
                            Data(TreeView1.SelectedNode.Tag).ABData.aShift += y2 - lastY1
                        Case 4 'n
                            Data(TreeView1.SelectedNode.Tag).NKData.nShift += y2 - lastY1
                        Case 5 'k
                            Data(TreeView1.SelectedNode.Tag).NKData.kShift += y2 - lastY1
                    End Select
                    sender.Refresh()
                    lastMouse = e.Location
                ElseIf TSButtonHand.Checked Then
                    Dim movedistX As Double
                    Dim movedistY As Double
                    ' Pans against the mouse direction in world units. On a log plot the vertical
                    ' move is a ratio rather than a difference.
                    movedistX = -sender.XP2W(e.Location.X) + sender.XP2W(lastMouse.X)
                    If sender.Logplot Then
                        movedistY = sender.YP2W(lastMouse.Y) / sender.YP2W(e.Location.Y)
                    Else
                        movedistY = sender.YP2W(lastMouse.Y) - sender.YP2W(e.Location.Y)
                    End If

                    MoveGraph(movedistX, movedistY)
                    lastMouse = e.Location
                End If
            End If
        End If
    End Sub

End Class
