' Handles zooming, panning, fitting to data, stacking curves with offsets and stepping back
' through zoom history for six graph tabs, each acting on the tab selected in TabControl1. Most
' actions write the wanted ranges into that tab's axisbox and then call axisboxChange.
' axisboxChange validates the ranges, copies them into the graph's WXmin/WXmax/WYmin/WYmax window,
' appends them to the AXLog history and redraws; Show_Previous walks that history backwards. The
' curves come from Plotorder for the tab, whose entries from index 1 upward index into Data. Each
' curve's shift is edited here and folded into the fitted Y range; it is added on most tabs but is
' a factor on tab 1. Plus_Offset and Minus_Offset size their step from the graph's current window,
' so that window must already be set.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Zoom Etc. "

    ''' <summary>
    ''' Fits the current tab's view to all its plotted curves. It seeds the X and Y extents from the
    ''' first curve, widens them with each further curve, pads Y and hands the box to axisboxChange.
    ''' Y extents include each curve's shift, so stacked or scaled curves stay inside the fitted
    ''' view.
    ''' </summary>
    Private Sub Show_all(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TSButtonShowAll.Click, Context2ShowAll.Click
        Dim n As Integer, curveYmin As Double
        Dim Ymin As Double, Ymax As Double
        Dim Xmin As Double, Xmax As Double
        Dim curveXmax As Double, curveXmin As Double, curveYmax As Double
        'Select graph
        Select Case TabControl1.SelectedIndex
            ' Each tab reads its own block: tab 0 the TDData t and i fields, tabs 1 and 2 the
            ' FTData s and p fields, tab 3 ABData, tabs 4 and 5 NKData n and k. The first curve
            ' seeds the extremes, so Plotorder for this tab must hold a curve at index 1.
            Case 0
                Xmin = Data(Plotorder(TabControl1.SelectedIndex)(1)).TDData.tMin
                Xmax = Data(Plotorder(TabControl1.SelectedIndex)(1)).TDData.tMax
                Ymax = Data(Plotorder(TabControl1.SelectedIndex)(1)).TDData.iMax + Data(Plotorder(TabControl1.SelectedIndex)(1)).TDData.iShift
                Ymin = Data(Plotorder(TabControl1.SelectedIndex)(1)).TDData.iMin + Data(Plotorder(TabControl1.SelectedIndex)(1)).TDData.iShift
            Case 1
                Xmin = Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.fMin
                Xmax = Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.fMax
                ' Tab 1 applies its shift as a factor, so a curve with sMax 4 and sShift 10
                ' reaches 40 here.
                Ymax = Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.sMax * Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.sShift
                Ymin = Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.sMin * Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.sShift
            Case 2
                Xmin = Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.fMin
                Xmax = Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.fMax
                Ymax = Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.pMax + Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.pShift
                Ymin = Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.pMin + Data(Plotorder(TabControl1.SelectedIndex)(1)).FTData.pShift
            Case 3
                Xmin = Data(Plotorder(TabControl1.SelectedIndex)(1)).ABData.fMin
                Xmax = Data(Plotorder(TabControl1.SelectedIndex)(1)).ABData.fMax
                Ymax = Data(Plotorder(TabControl1.SelectedIndex)(1)).ABData.aMax + Data(Plotorder(TabControl1.SelectedIndex)(1)).ABData.aShift
                Ymin = Data(Plotorder(TabControl1.SelectedIndex)(1)).ABData.aMin + Data(Plotorder(TabControl1.SelectedIndex)(1)).ABData.aShift
            Case 4
                Xmin = Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.fMin
                Xmax = Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.fMax
                Ymax = Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.nMax + Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.nShift
                Ymin = Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.nMin + Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.nShift
            Case 5
                Xmin = Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.fMin
                Xmax = Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.fMax
                Ymax = Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.kMax + Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.kShift
                Ymin = Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.kMin + Data(Plotorder(TabControl1.SelectedIndex)(1)).NKData.kShift
        End Select
        If Plotorder(TabControl1.SelectedIndex).GetUpperBound(0) > 1 Then
            ' Curves from index 2 upward can only widen the seeded range; this Select mirrors the
            ' one above, so both must change together if a tab's fields change.
            For n = 2 To Plotorder(TabControl1.SelectedIndex).GetUpperBound(0)
                Select Case TabControl1.SelectedIndex
                    Case 0
                        curveXmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.tMin
                        curveXmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.tMax
                        curveYmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iMax + Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift
                        curveYmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iMin + Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift
                    Case 1
                        curveXmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.fMin
                        curveXmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.fMax
                        curveYmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sMax * Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift
                        curveYmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sMin * Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift
                    Case 2
                        curveXmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.fMin
                        curveXmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.fMax
                        curveYmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pMax + Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift
                        curveYmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pMin + Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift
                    Case 3
                        curveXmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.fMin
                        curveXmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.fMax
                        curveYmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aMax + Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift
                        curveYmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aMin + Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift
                    Case 4
                        curveXmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.fMin
                        curveXmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.fMax
                        curveYmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nMax + Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift
                        curveYmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nMin + Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift
                    Case 5
                        curveXmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.fMin
                        curveXmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.fMax
                        curveYmax = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kMax + Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift
                        curveYmin = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kMin + Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift
                End Select
                ' Each limit is widened on its own, so the result is the bounding box of all
                ' curves even when no single curve spans it.
                If curveXmin < Xmin Then Xmin = curveXmin
                If curveXmax > Xmax Then Xmax = curveXmax
                If curveYmin < Ymin Then Ymin = curveYmin
                If curveYmax > Ymax Then Ymax = curveYmax
            Next
        End If
        ' Xmin and Xmax hold the horizontal range (time or frequency), Ymin and Ymax the vertical.
        axisbox(TabControl1.SelectedIndex).Xmin = Xmin
        axisbox(TabControl1.SelectedIndex).Xmax = Xmax
        ' On a log plot the padding is multiplicative: Ymin 1 and Ymax 100 become 0.8 to 120,
        ' which keeps a positive Ymin positive as axisboxChange requires.
        If graph(TabControl1.SelectedIndex).Logplot Then
            axisbox(TabControl1.SelectedIndex).Ymax = Ymax * 1.2
            axisbox(TabControl1.SelectedIndex).Ymin = Ymin * 0.8
        Else
            ' Tab 3 with the Abs_Abs setting off ignores the data and always gets a fixed span of
            ' -5 to 110.
            If TabControl1.SelectedIndex = 3 And Not My.Settings.Abs_Abs Then
                axisbox(TabControl1.SelectedIndex).Ymax = 110
                axisbox(TabControl1.SelectedIndex).Ymin = -5
            Else
                ' Linear padding adds Graph_margin times the span on each side; with Ymin 0, Ymax
                ' 10 and a margin of 0.05 the view becomes -0.5 to 10.5.
                axisbox(TabControl1.SelectedIndex).Ymax = Ymax + (Ymax - Ymin) * My.Settings.Graph_margin
                axisbox(TabControl1.SelectedIndex).Ymin = Ymin - (Ymax - Ymin) * My.Settings.Graph_margin
            End If
        End If
        ' Passing through axisboxChange validates the box, copies it into the graph window and
        ' logs it for Show_Previous.
        axisboxChange()
    End Sub

    ''' <summary>
    ''' Resets every curve of the current tab to its neutral shift, then refits the view with
    ''' Show_all so the unshifted curves are fully shown.
    ''' </summary>
    Private Sub Shift_Zero(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TSButtonOffsetRes.Click
        Dim n As Integer
        For n = 1 To Plotorder(TabControl1.SelectedIndex).GetUpperBound(0)
            Select Case TabControl1.SelectedIndex
                Case 0
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift = 0
                Case 1
                    ' Tab 1 shifts multiply, so its neutral value is 1; the other tabs add their
                    ' shift, so theirs is 0.
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift = 1
                Case 2
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift = 0
                Case 3
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift = 0
                Case 4
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift = 0
                Case 5
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift = 0
            End Select
        Next n
        Show_all(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Spreads the current tab's curves into a staircase: the first curve keeps its shift and each
    ''' later curve moves one step further than the one before it.
    ''' </summary>
    Private Sub Plus_Offset(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TSButtonOffsetPlus.Click
        Dim n As Integer, OS As Double
        ' The step comes from the visible window, so it scales with the current zoom. On a log
        ' plot it is the window's Ymax/Ymin ratio raised to Graph_offset. Otherwise it is
        ' Graph_offset times the window span, so a span of 10 and an offset of 0.1 give a step of
        ' 1.
        If graph(TabControl1.SelectedIndex).Logplot Then
            OS = (graph(TabControl1.SelectedIndex).WYmax / graph(TabControl1.SelectedIndex).WYmin) ^ My.Settings.Graph_offset
        Else
            OS = (graph(TabControl1.SelectedIndex).WYmax - graph(TabControl1.SelectedIndex).WYmin) * My.Settings.Graph_offset
        End If
        For n = 1 To Plotorder(TabControl1.SelectedIndex).GetUpperBound(0)
            Select Case TabControl1.SelectedIndex
                Case 0
                    ' Curve n gets n-1 steps: with a step of 1 and three curves, the shifts rise
                    ' by 0, 1 and 2.
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift + OS * (n - 1)
                Case 1
                    ' On tab 1 the step is applied as a factor raised to n-1, so with a step of 2
                    ' the third curve's factor is multiplied by 4.
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift * OS ^ (n - 1)
                Case 2
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift + OS * (n - 1)
                Case 3
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift + OS * (n - 1)
                Case 4
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift + OS * (n - 1)
                Case 5
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift + OS * (n - 1)
            End Select
        Next n
        Select Case TabControl1.SelectedIndex
            Case 0, 2, 3, 4, 5
                ' Ymax rises by the largest step applied, the last curve's, so the top of the
                ' stack stays in view; tab 1 multiplies Ymax by that same factor instead.
                axisbox(TabControl1.SelectedIndex).Ymax = axisbox(TabControl1.SelectedIndex).Ymax + OS * (Plotorder(TabControl1.SelectedIndex).GetUpperBound(0) - 1)
            Case 1
                axisbox(TabControl1.SelectedIndex).Ymax = axisbox(TabControl1.SelectedIndex).Ymax * OS ^ (Plotorder(TabControl1.SelectedIndex).GetUpperBound(0) - 1)
        End Select
        axisboxChange()
    End Sub

    ''' <summary>
    ''' Reverses Plus_Offset by pulling each curve back n-1 steps of the same size. No shift is
    ''' allowed below its neutral value of 0, or 1 on tab 1.
    ''' </summary>
    Private Sub Minus_Offset(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TSButtonOffsetMinus.Click
        Dim n As Integer, OS As Double, negitivecorrection As Boolean = False
        If graph(TabControl1.SelectedIndex).Logplot Then
            OS = (graph(TabControl1.SelectedIndex).WYmax / graph(TabControl1.SelectedIndex).WYmin) ^ My.Settings.Graph_offset
        Else
            OS = (graph(TabControl1.SelectedIndex).WYmax - graph(TabControl1.SelectedIndex).WYmin) * My.Settings.Graph_offset
        End If
        For n = 1 To Plotorder(TabControl1.SelectedIndex).GetUpperBound(0)
            Select Case TabControl1.SelectedIndex
                Case 0
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift - OS * (n - 1)
                    ' A curve that would fall below neutral is clamped there and flagged; with a
                    ' shift of 0.5 and a step of 1, curve 2 reaches -0.5 and is set to 0.
                    If Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift < 0 Then
                        Data(Plotorder(TabControl1.SelectedIndex)(n)).TDData.iShift = 0
                        negitivecorrection = True
                    End If
                Case 1
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift / OS ^ (n - 1)
                    If Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift < 1 Then
                        Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.sShift = 1
                        negitivecorrection = True
                    End If
                Case 2
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift - OS * (n - 1)
                    If Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift < 0 Then
                        Data(Plotorder(TabControl1.SelectedIndex)(n)).FTData.pShift = 0
                        negitivecorrection = True
                    End If
                Case 3
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift - OS * (n - 1)
                    If Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift < 0 Then
                        Data(Plotorder(TabControl1.SelectedIndex)(n)).ABData.aShift = 0
                        negitivecorrection = True
                    End If
                Case 4
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift - OS * (n - 1)
                    If Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift < 0 Then
                        Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.nShift = 0
                        negitivecorrection = True
                    End If
                Case 5
                    Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift = Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift - OS * (n - 1)
                    If Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift < 0 Then
                        Data(Plotorder(TabControl1.SelectedIndex)(n)).NKData.kShift = 0
                        negitivecorrection = True
                    End If
            End Select
        Next n
        ' Ymax shrinks only when no curve was clamped; after a clamp the curves did not all drop
        ' by the full amount, so Ymax is left as it was.
        If Not negitivecorrection Then
            Select Case TabControl1.SelectedIndex
                Case 0, 2, 3, 4, 5
                    axisbox(TabControl1.SelectedIndex).Ymax = axisbox(TabControl1.SelectedIndex).Ymax - OS * (Plotorder(TabControl1.SelectedIndex).GetUpperBound(0) - 1)
                Case 1
                    axisbox(TabControl1.SelectedIndex).Ymax = axisbox(TabControl1.SelectedIndex).Ymax / (OS ^ (Plotorder(TabControl1.SelectedIndex).GetUpperBound(0) - 1))
            End Select
        Else
            ' With Ymax unchanged, the graph is redrawn here so the clamped shifts show;
            ' axisboxChange below redraws again if the box is valid.
            graph(TabControl1.SelectedIndex).Refresh()
        End If
        axisboxChange()
    End Sub

    ''' <summary>
    ''' Applies the current tab's axisbox to its graph. A valid box becomes the graph window, is
    ''' appended to the zoom history and is redrawn, while an invalid one is overwritten with the
    ''' graph's current window. It also runs whenever any of the six axis boxes raises ValueInput.
    ''' </summary>
    Private Sub axisboxChange() Handles axisbox0.ValueInput, axisbox1.ValueInput, axisbox2.ValueInput, axisbox3.ValueInput, axisbox4.ValueInput, axisbox5.ValueInput
        Dim n As Integer
        ' A box is valid when Xmin < Xmax and Ymin < Ymax; a log plot also needs Ymin above zero,
        ' since a log axis cannot show zero or negative values.
        If ((graph(TabControl1.SelectedIndex).Logplot And axisbox(TabControl1.SelectedIndex).Xmin < axisbox(TabControl1.SelectedIndex).Xmax _
                          And axisbox(TabControl1.SelectedIndex).Ymin < axisbox(TabControl1.SelectedIndex).Ymax And axisbox(TabControl1.SelectedIndex).Ymin > 0) _
                          Or (Not graph(TabControl1.SelectedIndex).Logplot And axisbox(TabControl1.SelectedIndex).Xmin < axisbox(TabControl1.SelectedIndex).Xmax _
                          And axisbox(TabControl1.SelectedIndex).Ymin < axisbox(TabControl1.SelectedIndex).Ymax)) Then
            graph(TabControl1.SelectedIndex).WXmin = axisbox(TabControl1.SelectedIndex).Xmin
            graph(TabControl1.SelectedIndex).WXmax = axisbox(TabControl1.SelectedIndex).Xmax
            graph(TabControl1.SelectedIndex).WYmin = axisbox(TabControl1.SelectedIndex).Ymin
            graph(TabControl1.SelectedIndex).WYmax = axisbox(TabControl1.SelectedIndex).Ymax
            ' AXLog keeps four history arrays per tab, holding Xmin, Xmax, Ymin and Ymax in that
            ' order. All four grow by one together, so they share an upper bound and the index
            ' read from arrays 0 and 1 is the right slot in arrays 2 and 3.
            For n = 0 To 3
                ReDim Preserve AXLog(TabControl1.SelectedIndex, n)(AXLog(TabControl1.SelectedIndex, n).GetUpperBound(0) + 1)
            Next
            AXLog(TabControl1.SelectedIndex, 0)(AXLog(TabControl1.SelectedIndex, 0).GetUpperBound(0)) = axisbox(TabControl1.SelectedIndex).Xmin
            AXLog(TabControl1.SelectedIndex, 1)(AXLog(TabControl1.SelectedIndex, 1).GetUpperBound(0)) = axisbox(TabControl1.SelectedIndex).Xmax
            AXLog(TabControl1.SelectedIndex, 2)(AXLog(TabControl1.SelectedIndex, 0).GetUpperBound(0)) = axisbox(TabControl1.SelectedIndex).Ymin
            AXLog(TabControl1.SelectedIndex, 3)(AXLog(TabControl1.SelectedIndex, 1).GetUpperBound(0)) = axisbox(TabControl1.SelectedIndex).Ymax
            graph(TabControl1.SelectedIndex).Refresh()
        Else
            ' Rejected input is discarded by copying the live window back, so the box again
            ' matches the graph and nothing is logged.
            axisbox(TabControl1.SelectedIndex).Xmin = graph(TabControl1.SelectedIndex).WXmin
            axisbox(TabControl1.SelectedIndex).Xmax = graph(TabControl1.SelectedIndex).WXmax
            axisbox(TabControl1.SelectedIndex).Ymin = graph(TabControl1.SelectedIndex).WYmin
            axisbox(TabControl1.SelectedIndex).Ymax = graph(TabControl1.SelectedIndex).WYmax
        End If
    End Sub

    ''' <summary>
    ''' Steps the current tab back one zoom: the last AXLog entry is the view now shown, so the
    ''' entry before it is restored and the last one dropped.
    ''' </summary>
    Private Sub Show_Previous(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSButtonZoomBack.Click, Context2Previous.Click
        Dim n As Integer
        ' Acts only when the upper bound exceeds 1, so index 0 is never restored or removed. With
        ' a bound of 3, the view at index 2 comes back and every array shrinks to bound 2.
        If AXLog(TabControl1.SelectedIndex, 0).GetUpperBound(0) > 1 Then
            axisbox(TabControl1.SelectedIndex).Xmin = AXLog(TabControl1.SelectedIndex, 0)(AXLog(TabControl1.SelectedIndex, 0).GetUpperBound(0) - 1)
            axisbox(TabControl1.SelectedIndex).Xmax = AXLog(TabControl1.SelectedIndex, 1)(AXLog(TabControl1.SelectedIndex, 1).GetUpperBound(0) - 1)
            axisbox(TabControl1.SelectedIndex).Ymin = AXLog(TabControl1.SelectedIndex, 2)(AXLog(TabControl1.SelectedIndex, 2).GetUpperBound(0) - 1)
            axisbox(TabControl1.SelectedIndex).Ymax = AXLog(TabControl1.SelectedIndex, 3)(AXLog(TabControl1.SelectedIndex, 3).GetUpperBound(0) - 1)
            ' The window is set directly rather than through axisboxChange, which would append the
            ' restored view to the history again.
            graph(TabControl1.SelectedIndex).WXmin = axisbox(TabControl1.SelectedIndex).Xmin
            graph(TabControl1.SelectedIndex).WXmax = axisbox(TabControl1.SelectedIndex).Xmax
            graph(TabControl1.SelectedIndex).WYmin = axisbox(TabControl1.SelectedIndex).Ymin
            graph(TabControl1.SelectedIndex).WYmax = axisbox(TabControl1.SelectedIndex).Ymax
            For n = 0 To 3
                ReDim Preserve AXLog(TabControl1.SelectedIndex, n)(AXLog(TabControl1.SelectedIndex, n).GetUpperBound(0) - 1)
            Next
            graph(TabControl1.SelectedIndex).Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Zooms the current tab's view about the point (cx, cy): each edge's distance from the point
    ''' is scaled by rate, so a rate below 1 zooms in and above 1 zooms out. With cx 5, limits 0 and
    ''' 10 and a rate of 0.5, X becomes 2.5 to 7.5.
    ''' </summary>
    Private Sub ExpandGraph(ByVal cx As Double, ByVal cy As Double, ByVal rate As Double)
        Dim xmin As Double = graph(TabControl1.SelectedIndex).WXmin
        Dim xmax As Double = graph(TabControl1.SelectedIndex).WXmax
        Dim ymin As Double = graph(TabControl1.SelectedIndex).WYmin
        Dim ymax As Double = graph(TabControl1.SelectedIndex).WYmax
        axisbox(TabControl1.SelectedIndex).Xmin = cx - (cx - xmin) * rate
        axisbox(TabControl1.SelectedIndex).Xmax = cx + (xmax - cx) * rate
        ' The frequency tab zooms vertically in log space, which needs cy and both limits above
        ' zero. With cy = 10, ymin = 1 and rate = 0.5, Ymin becomes 10/10^0.5, about 3.16.
        If TabControl1.SelectedIndex = 1 Then
            axisbox(TabControl1.SelectedIndex).Ymin = cy / (cy / ymin) ^ rate
            axisbox(TabControl1.SelectedIndex).Ymax = cy * (ymax / cy) ^ rate
        Else
            ' Other tabs scale Y linearly about cy, just as X is scaled about cx.
            axisbox(TabControl1.SelectedIndex).Ymin = cy - (cy - ymin) * rate
            axisbox(TabControl1.SelectedIndex).Ymax = cy + (ymax - cy) * rate
        End If
        ' The result is validated and logged like a typed box, so a zoom that leaves a log plot
        ' with a non-positive Ymin is rejected and the old view kept.
        axisboxChange()
    End Sub

    ''' <summary>
    ''' Pans the current tab's view by dx horizontally and dy vertically, then validates and logs it
    ''' through axisboxChange.
    ''' </summary>
    Private Sub MoveGraph(ByVal dx As Double, ByVal dy As Double)
        axisbox(TabControl1.SelectedIndex).Xmin += dx
        axisbox(TabControl1.SelectedIndex).Xmax += dx
        ' On tab 1 dy is a factor rather than an offset: a dy of 2 turns a 1 to 100 span into 2 to
        ' 200, which keeps the same ratio on a log scale.
        If TabControl1.SelectedIndex = 1 Then
            axisbox(TabControl1.SelectedIndex).Ymin *= dy
            axisbox(TabControl1.SelectedIndex).Ymax *= dy
        Else
            axisbox(TabControl1.SelectedIndex).Ymin += dy
            axisbox(TabControl1.SelectedIndex).Ymax += dy
        End If
        axisboxChange()
    End Sub

#End Region

End Class
