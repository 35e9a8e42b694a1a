' Handles mouse, wheel, keyboard and context-menu input for the six graph tabs, each indexed by
' TabControl1.SelectedIndex. A left-button release turns the drag from mouseStart into a zoom in,
' a zoom out or a peak removal, depending on which toolbar button is checked, and the zooms write
' into axisbox before calling axisboxChange. Arrow keys either pan through MoveGraph or step the
' sample cursor cposition, with calccpos turning that index into a point. Plotorder holds, for
' each tab, the Data indices of the drawn lines in slots 1 onward, with slot 0 never read as a
' line, and the menu handlers add, move or remove entries there.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the left button acts; any other button returns at once and leaves mouseStart as it was.
    ''' </summary>
    Private Sub GMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles graph0.MouseUp, graph1.MouseUp, graph2.MouseUp, graph3.MouseUp, graph4.MouseUp, graph5.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        ' sender is late-bound, so it must be a graph control exposing XP2W/YP2W. Both drag ends
        ' are converted with that graph's current pixel-to-world mapping.
        Dim startx As Double = sender.XP2W(mouseStart.X)
        Dim starty As Double = sender.YP2W(mouseStart.Y)
        Dim currentx As Double = sender.XP2W(e.Location.X)
        Dim currenty As Double = sender.YP2W(e.Location.Y)
        Dim cenx As Double, ceny As Double
        Dim spanY As Double, newSpanY As Double, spanX As Double, newSpanX As Double
        If TSButtonZoomIn.Checked = True Then
            ' The non-short-circuit And needs a drag with both width and height. A flat or
            ' single-point drag counts as a click: it clears mouseStart and exits without touching
            ' the axes.
            If startx <> currentx And starty <> currenty Then
                ' Max/Min make the box independent of drag direction; axisboxChange then applies
                ' the stored box.
                axisbox(TabControl1.SelectedIndex).Xmax = Math.Max(startx, currentx)
                axisbox(TabControl1.SelectedIndex).Xmin = Math.Min(startx, currentx)
                axisbox(TabControl1.SelectedIndex).Ymax = Math.Max(starty, currenty)
                axisbox(TabControl1.SelectedIndex).Ymin = Math.Min(starty, currenty)
                Call axisboxChange()
            Else
                mouseStart = New Point
                Exit Sub
            End If
        ElseIf TSButtonZoomOut.Checked = True Then
            If startx <> currentx And starty <> currenty Then
                spanX = sender.WXmax() - sender.WXmin()
                ' The new span is span squared over the drag width, centred on the drag midpoint,
                ' so the view grows by span/drag. Example: span 10, drag from 4 to 6 gives 100/2 =
                ' 50, so the axis runs from -20 to 30.
                newSpanX = spanX / Math.Abs(startx - currentx) * spanX
                cenx = (startx + currentx) / 2
                axisbox(TabControl1.SelectedIndex).Xmax = cenx + newSpanX / 2
                axisbox(TabControl1.SelectedIndex).Xmin = cenx - newSpanX / 2
                ' In log mode the same rule runs on decades. Example: WYmin 1, WYmax 1000 (3
                ' decades) and a drag from 10 to 100 (1 decade) give 9 decades about 10^1.5, so
                ' Ymin 10^-3 and Ymax 10^6.
                If sender.Logplot = True Then
                    spanY = Math.Log10((sender.WYmax / sender.WYmin))
                    newSpanY = spanY / Math.Abs(Math.Log10(starty) - Math.Log10(currenty)) * spanY
                    ceny = (Math.Log10(starty) + Math.Log10(currenty)) / 2
                    axisbox(TabControl1.SelectedIndex).Ymax = 10 ^ (ceny + newSpanY / 2)
                    axisbox(TabControl1.SelectedIndex).Ymin = 10 ^ (ceny - newSpanY / 2)
                Else
                    spanY = sender.WYmax - sender.WYmin
                    newSpanY = spanY / Math.Abs(starty - currenty) * spanY
                    ceny = (starty + currenty) / 2
                    axisbox(TabControl1.SelectedIndex).Ymax = ceny + newSpanY / 2
                    axisbox(TabControl1.SelectedIndex).Ymin = ceny - newSpanY / 2
                End If
                Call axisboxChange()
            Else
                mouseStart = New Point
                Exit Sub
            End If
        ElseIf TSButtonRemovePeak.Checked = True Then
            ' The data set is the Data entry named by the selected tree node's Tag. Only its
            ' TDData.intensity is edited, whichever tab is showing.
            Dim xmin As Double = Data(TreeView1.SelectedNode.Tag).TDData.tMin
            Dim xmax As Double = Data(TreeView1.SelectedNode.Tag).TDData.tMax
            Dim xres As Double = Data(TreeView1.SelectedNode.Tag).TDData.res
            Dim ymin As Double
            Dim ymax As Double
            Dim lown As Integer, highn As Integer
            If Math.Min(startx, currentx) > xmin Then
                ' Drag edge to sample index; assigning the Double to an Integer rounds to the
                ' nearest. Example: tMin 0, res 0.5, edge 3.2 gives 6.4, so sample 6. A left edge
                ' before the data clamps to 0, a right edge past it to the last sample.
                lown = (Math.Min(startx, currentx) - xmin) / xres
            Else
                lown = 0
            End If
            If Math.Max(startx, currentx) < xmax Then
                highn = (Math.Max(startx, currentx) - xmin) / xres
            Else
                highn = Data(TreeView1.SelectedNode.Tag).TDData.intensity.GetUpperBound(0)
            End If
            ' When both edges map to the same sample there is nothing to interpolate, so nothing
            ' changes.
            If lown <> highn Then
                ymin = Data(TreeView1.SelectedNode.Tag).TDData.intensity(lown)
                ymax = Data(TreeView1.SelectedNode.Tag).TDData.intensity(highn)
                ' Samples lown through highn are replaced by a straight line joining the two edge
                ' samples, which keep their values. Example: intensity(10)=2 and intensity(14)=6
                ' give slope 1, so samples 10 to 14 become 2, 3, 4, 5, 6.
                Dim slop As Double = (ymax - ymin) / (highn - lown)
                ' intensity(lown) is read on each pass, but it never changes because the i = lown
                ' step adds zero.
                For i As Integer = lown To highn
                    Data(TreeView1.SelectedNode.Tag).TDData.intensity(i) = Data(TreeView1.SelectedNode.Tag).TDData.intensity(lown) + slop * (i - lown)
                Next i
                ' Only the graph that was dragged is repainted. The axes are left alone.
                sender.Refresh()
            End If
        End If
        ' Cleared to the (0,0) Point after every completed left-button release.
        mouseStart = New Point
    End Sub
    ''' <summary>
    ''' This also fires for the form and the tree. The position is always mapped through the
    ''' selected tab's graph, although e.Location is relative to whichever control raised the event.
    ''' </summary>
    Private Sub GMouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel, TreeView1.MouseWheel, graph0.MouseWheel, graph1.MouseWheel, graph2.MouseWheel, graph3.MouseWheel, graph4.MouseWheel, graph5.MouseWheel
        Dim startx As Double = graph(TabControl1.SelectedIndex).XP2W(e.Location.X)
        Dim starty As Double = graph(TabControl1.SelectedIndex).YP2W(e.Location.Y)
        ' Forward scroll passes 1 - Graph_offset, backward passes 1 + Graph_offset, and a zero
        ' delta does nothing. Example: offset 0.1 gives 0.9 and 1.1.
        If e.Delta > 0 Then
            Call ExpandGraph(startx, starty, 1 - My.Settings.Graph_offset)
        ElseIf e.Delta < 0 Then
            Call ExpandGraph(startx, starty, 1 + My.Settings.Graph_offset)
        End If
    End Sub

    ''' <summary>
    ''' Maps a world x to the nearest sample index of data set datano, for the array plotted on tab
    ''' index 0 to 5. Values at or beyond the ends clamp to the first or last sample.
    ''' </summary>
    Private Function FindnearX(ByVal x As Double, ByVal index As Integer, ByVal datano As Integer) As Integer
        Dim datamax As Double, datamin As Double, dataresolution As Double
        Dim values() As Double = Nothing
        Dim value As Integer
        Select Case index
            Case 0
                datamin = Data(datano).TDData.tMin
                dataresolution = Data(datano).TDData.res
                datamax = Data(datano).TDData.tMax
                values = Data(datano).TDData.intensity
            Case 1
                datamin = Data(datano).FTData.fMin
                dataresolution = Data(datano).FTData.res
                datamax = Data(datano).FTData.fMax
                values = Data(datano).FTData.sbs
            Case 2
                datamin = Data(datano).FTData.fMin
                dataresolution = Data(datano).FTData.res
                datamax = Data(datano).FTData.fMax
                values = Data(datano).FTData.phase
            Case 3
                datamin = Data(datano).ABData.fMin
                dataresolution = Data(datano).ABData.res
                datamax = Data(datano).ABData.fMax
                values = Data(datano).ABData.abs
            Case 4
                datamin = Data(datano).NKData.fMin
                dataresolution = Data(datano).NKData.res
                datamax = Data(datano).NKData.fMax
                values = Data(datano).NKData.n
            Case 5
                datamin = Data(datano).NKData.fMin
                dataresolution = Data(datano).NKData.res
                datamax = Data(datano).NKData.fMax
                values = Data(datano).NKData.k
        End Select
        If x <= datamin Then 'out of left bound
            value = 0
        ElseIf x >= datamax Then 'out of right bound
            value = values.GetUpperBound(0)
        Else
            ' The Double quotient is rounded into the Integer result. Example: fMin 1, res 0.5, x
            ' 2.3 gives 2.6, so index 3.
            value = (x - datamin) / dataresolution
        End If
        FindnearX = value
    End Function
    ''' <summary>
    ''' Returns a two-element array of x and value for the sample at cposition, using the same
    ''' tab-to-array mapping as FindnearX. cposition must already lie within that array's bounds.
    ''' </summary>
    Private Function calccpos(ByVal index As Integer, ByVal datano As Integer) As Double()
        Dim datamin As Double, dataresolution As Double
        Dim values() As Double = Nothing
        Dim value(1) As Double
        Select Case index
            Case 0
                datamin = Data(datano).TDData.tMin
                dataresolution = Data(datano).TDData.res
                values = Data(datano).TDData.intensity
            Case 1
                datamin = Data(datano).FTData.fMin
                dataresolution = Data(datano).FTData.res
                values = Data(datano).FTData.sbs
            Case 2
                datamin = Data(datano).FTData.fMin
                dataresolution = Data(datano).FTData.res
                values = Data(datano).FTData.phase
            Case 3
                datamin = Data(datano).ABData.fMin
                dataresolution = Data(datano).ABData.res
                values = Data(datano).ABData.abs
            Case 4
                datamin = Data(datano).NKData.fMin
                dataresolution = Data(datano).NKData.res
                values = Data(datano).NKData.n
            Case 5
                datamin = Data(datano).NKData.fMin
                dataresolution = Data(datano).NKData.res
                values = Data(datano).NKData.k
        End Select
        ' x is rebuilt from the grid. Example: tMin 2, res 0.1, cposition 5 gives 2.5.
        value(0) = datamin + cposition * dataresolution
        value(1) = values(cposition)
        calccpos = value
    End Function

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                If graph(TabControl1.SelectedIndex).Logplot = True Then
                    ' Log mode passes a ratio and linear mode passes a difference. Example: WYmin
                    ' 1, WYmax 100, offset 0.1 gives 100^0.1 ≈ 1.585 for Down and its reciprocal
                    ' for Up, while linear mode gives ±99 × 0.1 = ±9.9.
                    MoveGraph(0, 1 / (graph(TabControl1.SelectedIndex).WYmax / graph(TabControl1.SelectedIndex).WYmin) ^ My.Settings.Graph_offset)
                Else
                    MoveGraph(0, -(graph(TabControl1.SelectedIndex).WYmax - graph(TabControl1.SelectedIndex).WYmin) * My.Settings.Graph_offset)
                End If
            Case Keys.Down
                If graph(TabControl1.SelectedIndex).Logplot = True Then
                    MoveGraph(0, (graph(TabControl1.SelectedIndex).WYmax / graph(TabControl1.SelectedIndex).WYmin) ^ My.Settings.Graph_offset)
                Else
                    MoveGraph(0, (graph(TabControl1.SelectedIndex).WYmax - graph(TabControl1.SelectedIndex).WYmin) * My.Settings.Graph_offset)
                End If
            Case Keys.Left
                ' With TSButtonPos2 checked, Left and Right step the cursor instead of panning.
                If TSButtonPos2.Checked = True Then
                    ' The cursor moves only when the selected tab's text equals the selected tree
                    ' node's text. Otherwise the key does nothing at all.
                    If TabControl1.SelectedTab.Text = TreeView1.SelectedNode.Text Then
                        Dim index As Integer = TabControl1.SelectedIndex
                        Dim dataNo As Integer = TreeView1.SelectedNode.Tag
                        ' The left step stops at sample 0.
                        If cposition > 0 Then
                            cposition = cposition - 1
                        End If
                        ' calccpos reads cposition, so it must run after the step. The status
                        ' text, cursor fields and redraw all use its result.
                        Dim cpos() As Double = calccpos(index, dataNo)
                        StatusLabel1.Text = "(" & cpos(0) & ", " & cpos(1) & ")"
                        graph(TabControl1.SelectedIndex).cursorx = cpos(0)
                        graph(TabControl1.SelectedIndex).cursory = cpos(1)
                        graph(TabControl1.SelectedIndex).csshow = True
                        graph(TabControl1.SelectedIndex).Refresh()
                    End If
                Else
                    If graph(TabControl1.SelectedIndex).Logplot = True Then
                        ' The horizontal pan is always a linear fraction of the x span. The second
                        ' argument is 1 in log mode and 0 otherwise, matching the ratio and offset
                        ' forms Up and Down pass.
                        MoveGraph((graph(TabControl1.SelectedIndex).WXmax - graph(TabControl1.SelectedIndex).WXmin) * My.Settings.Graph_offset, 1)
                    Else
                        MoveGraph((graph(TabControl1.SelectedIndex).WXmax - graph(TabControl1.SelectedIndex).WXmin) * My.Settings.Graph_offset, 0)
                    End If
                End If
            Case Keys.Right
                If TSButtonPos2.Checked = True Then
                    If TabControl1.SelectedTab.Text = TreeView1.SelectedNode.Text Then
                        Dim index As Integer = TabControl1.SelectedIndex
                        Dim dataNo As Integer = TreeView1.SelectedNode.Tag
                        ' The right step stops at the last index of the array this tab plots,
                        ' using the same mapping as calccpos.
                        Select Case index
                            Case 0
                                If cposition < Data(dataNo).TDData.intensity.GetUpperBound(0) Then
                                    cposition = cposition + 1
                                End If
                            Case 1
                                If cposition < Data(dataNo).FTData.sbs.GetUpperBound(0) Then
                                    cposition = cposition + 1
                                End If
                            Case 2
                                If cposition < Data(dataNo).FTData.phase.GetUpperBound(0) Then
                                    cposition = cposition + 1
                                End If
                            Case 3
                                If cposition < Data(dataNo).ABData.abs.GetUpperBound(0) Then
                                    cposition = cposition + 1
                                End If
                            Case 4
                                If cposition < Data(dataNo).NKData.n.GetUpperBound(0) Then
                                    cposition = cposition + 1
                                End If
                            Case 5
                                If cposition < Data(dataNo).NKData.k.GetUpperBound(0) Then
                                    cposition = cposition + 1
                                End If
                        End Select
                        Dim cpos() As Double = calccpos(index, dataNo)
                        StatusLabel1.Text = "(" & cpos(0) & ", " & cpos(1) & ")"
                        graph(TabControl1.SelectedIndex).cursorx = cpos(0)
                        graph(TabControl1.SelectedIndex).cursory = cpos(1)
                        graph(TabControl1.SelectedIndex).csshow = True
                        graph(TabControl1.SelectedIndex).Refresh()
                    End If
                Else
                    If graph(TabControl1.SelectedIndex).Logplot = True Then
                        MoveGraph(-(graph(TabControl1.SelectedIndex).WXmax - graph(TabControl1.SelectedIndex).WXmin) * My.Settings.Graph_offset, 1)
                    Else
                        MoveGraph(-(graph(TabControl1.SelectedIndex).WXmax - graph(TabControl1.SelectedIndex).WXmin) * My.Settings.Graph_offset, 0)
                    End If
                End If
        End Select
        ' Every key reaching this handler is marked handled, including keys outside the four
        ' arrows.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Root nodes (level 0) get only the colour item. Data nodes also get save, copy, info and
    ''' show.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If TreeView1.SelectedNode.Level = 0 Then
            Context1Color.Visible = True
            Context1Save.Visible = False
            Context1CopyData.Visible = False
            Context1Info.Visible = False
            Context1Show.Visible = False
        Else
            Context1Color.Visible = True
            Context1Save.Visible = True
            Context1CopyData.Visible = True
            Context1Info.Visible = True
            Dim lineNo As Integer = TreeView1.SelectedNode.Tag
            Context1Show.Visible = True
            Context1Show.Checked = False
            ' The loop starts at 1 because slot 0 of a Plotorder list is not a line. Show is
            ' ticked when the node's Tag appears in the selected tab's list.
            For i As Integer = 1 To Plotorder(TabControl1.SelectedIndex).GetUpperBound(0)
                If lineNo = Plotorder(TabControl1.SelectedIndex)(i) Then
                    Context1Show.Checked = True
                End If
            Next
        End If
    End Sub

    Private Sub Context1Show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context1Show.Click
        Dim lineNo As Integer = TreeView1.SelectedNode.Tag
        ' The Checked value read here is the one the menu item holds after the click.
        If Context1Show.Checked = True Then
            ' Grows the list by one and writes lineNo into the new last slot.
            ReDim Preserve Plotorder(TabControl1.SelectedIndex)(Plotorder(TabControl1.SelectedIndex).GetUpperBound(0) + 1)
            Plotorder(TabControl1.SelectedIndex)(Plotorder(TabControl1.SelectedIndex).GetUpperBound(0)) = lineNo
        Else
            RemovePlotOrder(TabControl1.SelectedIndex, lineNo)
        End If
        graph(TabControl1.SelectedIndex).Refresh()
    End Sub

    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        Dim index As Integer = TabControl1.SelectedIndex
        ' An upper bound of 0 means the tab draws no lines, so every graph action is disabled.
        If Plotorder(index).GetUpperBound(0) > 0 Then
            Context2ZoomIn.Enabled = True
            ' The zoom and move items mirror the toolbar toggles, so menu and toolbar stay in the
            ' same state.
            If TSButtonZoomIn.Checked = True Then
                Context2ZoomIn.Checked = True
            Else : Context2ZoomIn.Checked = False
            End If

            Context2ZoomOut.Enabled = True
            If TSButtonZoomOut.Checked = True Then
                Context2ZoomOut.Checked = True
            Else : Context2ZoomOut.Checked = False
            End If

            Context2Previous.Enabled = True
            Context2ShowAll.Enabled = True
            Context2Move.Enabled = True
            If TSButtonHand.Checked = True Then
                Context2Move.Checked = True
            Else : Context2Move.Checked = False
            End If

            Context2CopyImage.Enabled = True
            Context2PrintImage.Enabled = True
            Context2PrintPreview.Enabled = True
        Else
            Context2ZoomIn.Enabled = False
            Context2ZoomOut.Enabled = False
            Context2Previous.Enabled = False
            Context2ShowAll.Enabled = False
            Context2Move.Enabled = False
            Context2CopyImage.Enabled = False
            Context2PrintImage.Enabled = False
            Context2PrintPreview.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the menu item's check state back onto the matching toolbar button, and the next two
    ''' handlers do the same for zoom out and move.
    ''' </summary>
    Private Sub Context2ZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context2ZoomIn.Click
        If Context2ZoomIn.Checked = True Then
            TSButtonZoomIn.Checked = True
        Else : TSButtonZoomIn.Checked = False
        End If
    End Sub

    Private Sub Context2ZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context2ZoomOut.Click
        If Context2ZoomOut.Checked = True Then
            TSButtonZoomOut.Checked = True
        Else : TSButtonZoomOut.Checked = False
        End If
    End Sub

    Private Sub Context2Move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Context2Move.Click
        If Context2Move.Checked = True Then
            TSButtonHand.Checked = True
        Else : TSButtonHand.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Moves lineNo to the last slot of tab plotNo's list and shifts the later entries left.
    ''' Example: {0, 4, 7, 9} with 4 becomes {0, 7, 9, 4}. lineNo must already be in the list.
    ''' </summary>
    Private Sub ChangePlotOrder(ByVal plotNo As Integer, ByVal lineNo As Integer)
        Dim index As Integer, names() As String
        index = Array.IndexOf(Plotorder(plotNo), lineNo)
        ' If lineNo is already last, the order is unchanged.
        If index <> Plotorder(plotNo).GetUpperBound(0) Then
            For j As Integer = index To Plotorder(plotNo).GetUpperBound(0) - 1
                Plotorder(plotNo)(j) = Plotorder(plotNo)(j + 1)
            Next
            Plotorder(plotNo)(Plotorder(plotNo).GetUpperBound(0)) = lineNo
        End If
        Select Case plotNo
            Case 1
                ' For tab 1 only, ComboBox2 and ComboBox4 are refilled in plot order. names(k)
                ' comes from slot k+1, via the top-level tree node at that data entry's NodeNo.
                ReDim names(Plotorder(1).GetUpperBound(0) - 1)
                For index = 0 To Plotorder(1).GetUpperBound(0) - 1
                    names(index) = TreeView1.Nodes(Data(Plotorder(1)(index + 1)).NodeNo).Text
                Next
                ComboBox2.Items.Clear()
                ComboBox2.Items.AddRange(names)
                ComboBox4.Items.Clear()
                ComboBox4.Items.AddRange(names)
        End Select
    End Sub

    ''' <summary>
    ''' Removes the first occurrence of lineNo from tab plotNo's list, or from all six lists when
    ''' plotNo is -1. Example: {0, 4, 7, 9} without 7 becomes {0, 4, 9}.
    ''' </summary>
    Private Sub RemovePlotOrder(ByVal plotNo As Integer, ByVal lineNo As Integer)
        Dim index As Integer, num As Integer
        If plotNo = -1 Then
            For i As Integer = 0 To 5
                index = Array.IndexOf(Plotorder(i), lineNo)
                num = Plotorder(i).GetUpperBound(0)
                ' index > 0 skips both a missing line (IndexOf returns -1) and slot 0, so slot 0
                ' is never removed.
                If index > 0 Then
                    If index <> num Then
                        For j As Integer = index To num - 1
                            Plotorder(i)(j) = Plotorder(i)(j + 1)
                        Next
                    End If
                    ' After the left shift, the last slot holds a duplicate and is dropped by
                    ' shrinking the array by one.
                    ReDim Preserve Plotorder(i)(num - 1)
                End If
            Next
        Else
            index = Array.IndexOf(Plotorder(plotNo), lineNo)
            num = Plotorder(plotNo).GetUpperBound(0)
            If index > 0 Then
                If index <> num Then
                    For j As Integer = index To num - 1
                        Plotorder(plotNo)(j) = Plotorder(plotNo)(j + 1)
                    Next
                End If
                ReDim Preserve Plotorder(plotNo)(num - 1)
            End If
        End If
    End Sub

End Class
