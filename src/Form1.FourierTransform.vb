' Computes a Fourier spectrum of the time-domain record chosen in TreeView1 and shows its power
' and phase. The FT handler picks the sample range from the whole record, the visible time graph
' or the numeric boxes. It chooses a power-of-two transform size with optional zero filling and
' calls FourierTransform. FourierTransform windows the samples into an interleaved real/imaginary
' buffer, runs Four1 in place, and copies the requested bins and their extremes into an FT record.
' FT stores that record on Data(Tag), registers it in Plotorder and the tree the first time, and
' sets the axes of graph(1) and graph(2). PhaseUP and PhaseDown later shift the stored phase of
' the selected record by one full turn.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Fourier Transform"
    ''' <summary>
    ''' Every Data access below goes through TreeView1.SelectedNode.Tag, so a node must be selected
    ''' before this runs. The zoom, offset and peak-removal tool toggles are cleared first so no
    ''' mouse mode stays active on the new spectrum.
    ''' </summary>
    Private Sub FT(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFT.Click, TSButtonFT.Click
        TSButtonZoomIn.Checked = False
        TSButtonZoomOut.Checked = False
        TSButtonOffset.Checked = False
        TSButtonRemovePeak.Checked = False
        Cursor.Current = Cursors.WaitCursor
        Dim binWidth As Double
        Dim FTsize As Integer
        Dim hadSpectrum As Boolean
        Dim domain, points As Integer
        ' A Double compared with Nothing is compared with 0, and a computed spectrum always has
        ' res set to a positive bin width. So res = 0 means this record has no spectrum yet, which
        ' later decides between reordering and first-time registration.
        If Data(TreeView1.SelectedNode.Tag).FTData.res = Nothing Then
            hadSpectrum = False
        Else
            hadSpectrum = True
        End If
        ' domain is the index of the first sample and points is the index span, so the transform
        ' uses points + 1 samples. CheckBox1 takes the whole record. Otherwise the range comes
        ' from the graph0 view (CheckBox3) or from NumericUpDown1 and 4, clamped to tMin..tMax.
        If CheckBox1.Checked = False Then
            If CheckBox3.Checked = True Then
                ' The four cases are: the window lies inside the data, runs past the end, starts
                ' before the start, or covers everything. Example: tMin 0, res 0.01, view 1.5 to
                ' 3.0 with tMax 10 gives domain 150 and points 150.
                If graph0.WXmin > Data(TreeView1.SelectedNode.Tag).TDData.tMin And graph0.WXmax < Data(TreeView1.SelectedNode.Tag).TDData.tMax Then
                    domain = ((graph0.WXmin - Data(TreeView1.SelectedNode.Tag).TDData.tMin) / Data(TreeView1.SelectedNode.Tag).TDData.res)
                    points = (graph0.WXmax - graph0.WXmin) / (Data(TreeView1.SelectedNode.Tag).TDData.res)
                ElseIf graph0.WXmin > Data(TreeView1.SelectedNode.Tag).TDData.tMin And graph0.WXmax >= Data(TreeView1.SelectedNode.Tag).TDData.tMax Then
                    domain = (graph0.WXmin - Data(TreeView1.SelectedNode.Tag).TDData.tMin) / Data(TreeView1.SelectedNode.Tag).TDData.res
                    points = (Data(TreeView1.SelectedNode.Tag).TDData.tMax - graph0.WXmin) / (Data(TreeView1.SelectedNode.Tag).TDData.res)
                ElseIf graph0.WXmin <= Data(TreeView1.SelectedNode.Tag).TDData.tMin And graph0.WXmax < Data(TreeView1.SelectedNode.Tag).TDData.tMax Then
                    domain = 0
                    points = (graph0.WXmax - Data(TreeView1.SelectedNode.Tag).TDData.tMin) / (Data(TreeView1.SelectedNode.Tag).TDData.res)
                Else
                    domain = 0
                    ' GetUpperBound gives the last index, so the span is the whole record.
                    points = Data(TreeView1.SelectedNode.Tag).TDData.intensity.GetUpperBound(0)
                End If
            Else
                If NumericUpDown1.Value > Data(TreeView1.SelectedNode.Tag).TDData.tMin And NumericUpDown4.Value < Data(TreeView1.SelectedNode.Tag).TDData.tMax Then
                    domain = (NumericUpDown1.Value - Data(TreeView1.SelectedNode.Tag).TDData.tMin) / Data(TreeView1.SelectedNode.Tag).TDData.res
                    points = (NumericUpDown4.Value - NumericUpDown1.Value) / (Data(TreeView1.SelectedNode.Tag).TDData.res)
                ElseIf NumericUpDown1.Value > Data(TreeView1.SelectedNode.Tag).TDData.tMin And NumericUpDown4.Value >= Data(TreeView1.SelectedNode.Tag).TDData.tMax Then
                    domain = (NumericUpDown1.Value - Data(TreeView1.SelectedNode.Tag).TDData.tMin) / Data(TreeView1.SelectedNode.Tag).TDData.res
                    points = (Data(TreeView1.SelectedNode.Tag).TDData.tMax - NumericUpDown1.Value) / (Data(TreeView1.SelectedNode.Tag).TDData.res)
                ElseIf NumericUpDown1.Value <= Data(TreeView1.SelectedNode.Tag).TDData.tMin And NumericUpDown4.Value < Data(TreeView1.SelectedNode.Tag).TDData.tMax Then
                    domain = 0
                    points = (NumericUpDown4.Value - Data(TreeView1.SelectedNode.Tag).TDData.tMin) / (Data(TreeView1.SelectedNode.Tag).TDData.res)
                Else
                    domain = 0
                    points = Data(TreeView1.SelectedNode.Tag).TDData.intensity.GetUpperBound(0)
                End If
            End If
        Else
            domain = 0
            points = Data(TreeView1.SelectedNode.Tag).TDData.intensity.GetUpperBound(0)
        End If


        ' The first term is the smallest power of two holding points + 1 samples. Each step of the
        ' zero-filling box doubles the size once more. Example: points 1000 needs 1001 samples, so
        ' log2 rounds up to 10, and selected index 1 gives FTsize 11, a 2048-point transform.
        FTsize = Math.Ceiling(Math.Log(points + 1) / Math.Log(2)) + ComboBox1.SelectedIndex
        ' The bin width is 1/(res·N). With res 0.001 and N 2048 it is about 0.488.
        binWidth = 1 / (Data(TreeView1.SelectedNode.Tag).TDData.res * CInt(Math.Pow(2, FTsize)))
        ' CheckBox2 asks for the full spectrum. Passing 0 as the high limit makes FourierTransform
        ' substitute the Nyquist frequency.
        If CheckBox2.Checked = True Then
            Data(TreeView1.SelectedNode.Tag).FTData = FourierTransform(Data(TreeView1.SelectedNode.Tag).TDData, _
                                                                           domain, points, 0, 0, FTsize)
            Data(TreeView1.SelectedNode.Tag).FTData.fMin = 0
            ' Nyquist frequency snapped to a bin. 1/(res*binWidth*2) equals half the transform size.
            Data(TreeView1.SelectedNode.Tag).FTData.fMax = CInt(1 / (Data(TreeView1.SelectedNode.Tag).TDData.res * binWidth * 2)) * binWidth

        Else
            Data(TreeView1.SelectedNode.Tag).FTData = FourierTransform(Data(TreeView1.SelectedNode.Tag).TDData, _
                                                                            domain, points, NumericUpDown2.Value, NumericUpDown3.Value, FTsize)
            ' The displayed range is snapped to whole bins. This matches the integer bin indices
            ' FourierTransform derives from the same limits.
            Data(TreeView1.SelectedNode.Tag).FTData.fMin = CInt(NumericUpDown2.Value / binWidth) * binWidth
            Data(TreeView1.SelectedNode.Tag).FTData.fMax = CInt(NumericUpDown3.Value / binWidth) * binWidth

        End If
        ' The shift and scale fields are reset for the new spectrum.
        Data(TreeView1.SelectedNode.Tag).FTData.sShift = 1
        Data(TreeView1.SelectedNode.Tag).FTData.pShift = 0

        With Data(TreeView1.SelectedNode.Tag).FTData

            ' The header records the input time range, output range, bin width and settings,
            ' followed by the source header. It replaces the copy of the source header that
            ' FourierTransform put there.
            .header = "-Fourier Transform-" & Environment.NewLine & _
                      "Input Range : " & Data(TreeView1.SelectedNode.Tag).TDData.tMin + Data(TreeView1.SelectedNode.Tag).TDData.res * domain & _
                      " - " & Data(TreeView1.SelectedNode.Tag).TDData.tMin + Data(TreeView1.SelectedNode.Tag).TDData.res * (domain + points) & Environment.NewLine & _
                      "Output Range : " & Data(TreeView1.SelectedNode.Tag).FTData.fMin & " - " & Data(TreeView1.SelectedNode.Tag).FTData.fMax & Environment.NewLine & _
                      "Resolution   : " & Data(TreeView1.SelectedNode.Tag).FTData.res & Environment.NewLine & _
                      "Zero Filling : " & ComboBox1.SelectedItem.ToString & Environment.NewLine & _
                      "Apodization  :" & ComboBox3.SelectedItem.ToString & Environment.NewLine & Environment.NewLine & _
                      Data(TreeView1.SelectedNode.Tag).TDData.header
        End With

        ' On a repeat transform the record is already listed in both plot orders and the tree, so
        ' it is only moved by ChangePlotOrder. The first time, its Tag is appended to Plotorder(1)
        ' and (2) and a tree item of kind 2 is added.
        If hadSpectrum = True Then
            Call ChangePlotOrder(1, TreeView1.SelectedNode.Tag)
            Call ChangePlotOrder(2, TreeView1.SelectedNode.Tag)
        Else

            ReDim Preserve Plotorder(1)(Plotorder(1).GetUpperBound(0) + 1)
            Plotorder(1)(Plotorder(1).GetUpperBound(0)) = TreeView1.SelectedNode.Tag
            ReDim Preserve Plotorder(2)(Plotorder(2).GetUpperBound(0) + 1)
            Plotorder(2)(Plotorder(2).GetUpperBound(0)) = TreeView1.SelectedNode.Tag

            TreeView_AddItem(TreeView1.SelectedNode.Tag, 2)

        End If

        graph(1).WXmin = Data(TreeView1.SelectedNode.Tag).FTData.fMin
        graph(1).WXmax = Data(TreeView1.SelectedNode.Tag).FTData.fMax
        ' The power axis gets a factor of two of headroom below the minimum and above the maximum.
        graph(1).WYmin = Data(TreeView1.SelectedNode.Tag).FTData.sMin * 0.5
        graph(1).WYmax = Data(TreeView1.SelectedNode.Tag).FTData.sMax * 2
        Me.axisbox(1).Xmin = graph(1).WXmin
        Me.axisbox(1).Xmax = graph(1).WXmax
        Me.axisbox(1).Ymin = graph(1).WYmin
        Me.axisbox(1).Ymax = graph(1).WYmax


        graph(2).WXmin = Data(TreeView1.SelectedNode.Tag).FTData.fMin
        graph(2).WXmax = Data(TreeView1.SelectedNode.Tag).FTData.fMax
        ' The phase axis is padded by 5% of the phase span on each side.
        graph(2).WYmin = Data(TreeView1.SelectedNode.Tag).FTData.pMin - (Data(TreeView1.SelectedNode.Tag).FTData.pMax - Data(TreeView1.SelectedNode.Tag).FTData.pMin) * 0.05
        graph(2).WYmax = Data(TreeView1.SelectedNode.Tag).FTData.pMax + (Data(TreeView1.SelectedNode.Tag).FTData.pMax - Data(TreeView1.SelectedNode.Tag).FTData.pMin) * 0.05

        Me.axisbox(2).Xmin = graph(2).WXmin
        Me.axisbox(2).Xmax = graph(2).WXmax
        Me.axisbox(2).Ymin = graph(2).WYmin
        Me.axisbox(2).Ymax = graph(2).WYmax

        ' Each of the four AXLog(2, j) lists grows by one slot, and the new graph(2) limits are
        ' appended as the latest axis entry.
        For j As Integer = 0 To 3
            ReDim Preserve AXLog(2, j)(AXLog(2, j).GetUpperBound(0) + 1)
        Next
        AXLog(2, 0)(AXLog(2, 0).GetUpperBound(0)) = Me.axisbox(2).Xmin
        AXLog(2, 1)(AXLog(2, 1).GetUpperBound(0)) = Me.axisbox(2).Xmax
        AXLog(2, 2)(AXLog(2, 0).GetUpperBound(0)) = Me.axisbox(2).Ymin
        AXLog(2, 3)(AXLog(2, 1).GetUpperBound(0)) = Me.axisbox(2).Ymax

        Me.TabControl1.SelectedTab = Me.TabPage2

        Call axisboxChange()
        graph(1).Refresh()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Size is log2 of the transform length, and start and range are the first sample index and the
    ''' index span, inclusive. lowlimit and highlimit are frequencies in the same units as 1/res.
    ''' The result holds power in sbs and phase in phase for bins round(lowlimit/binWidth) through
    ''' round(highlimit/binWidth).
    ''' </summary>
    Private Function FourierTransform(ByVal tddata As TDD, ByVal start As Integer, ByVal range As Integer, ByVal lowlimit As Double, _
                                       ByVal highlimit As Double, ByVal Size As Integer) As FT
        Dim points As Integer = Math.Round(Math.Pow(2, Size))

        ' fdata interleaves complex values as real at 2k and imaginary at 2k+1, which is the
        ' layout Four1 expects.
        Dim fdata(points * 2 - 1) As Double
        Dim bins(points - 1, 1) As Double
        For i = start To start + range
            ' ComboBox3 picks a weight that is 1 at the first sample and falls toward the last.
            ' Cases 1, 2, 3 and 6 reach 0 at k = range, case 5 ends at 0.08, and case 4 ends near
            ' 0.005. Case 0 leaves the samples unweighted.
            Select Case ComboBox3.SelectedIndex
                Case 0
                    fdata((i - start) * 2) = tddata.intensity(i)
                Case 1
                    fdata(((i - start) * 2)) = tddata.intensity(i) * (((Math.Cos((Math.PI * (i - start)) / range)) + 1) / 2) ^ 2
                Case 2
                    fdata(((i - start) * 2)) = tddata.intensity(i) * (1 - ((i - start) / range))
                Case 3
                    fdata(((i - start) * 2)) = tddata.intensity(i) * (0.42 + ((Math.Cos((Math.PI * (i - start)) / range)) * 0.5) + ((Math.Cos((2 * Math.PI * (i - start)) / range)) * 0.08))
                Case 4
                    fdata(((i - start) * 2)) = tddata.intensity(i) * (0.42323 + ((Math.Cos((Math.PI * (i - start)) / range)) * 0.49755) + ((Math.Cos((2 * Math.PI * (i - start)) / range)) * 0.07922))
                Case 5
                    fdata(((i - start) * 2)) = tddata.intensity(i) * (0.54 + ((Math.Cos((Math.PI * (i - start)) / range)) * 0.46))
                Case 6
                    fdata(((i - start) * 2)) = tddata.intensity(i) * (0.5 + ((Math.Cos((Math.PI * (i - start)) / range)) * 0.5))
            End Select

            fdata((i - start) * 2 + 1) = 0.0#
        Next
        ' Everything past the last sample is zero, which is the zero filling that pads the data to
        ' the power-of-two length.
        For i = range * 2 + 1 To fdata.GetUpperBound(0)
            fdata(i) = 0.0#
        Next

        Dim binWidth As Double = (1 / (tddata.res * points))

        ' A Double compared with Nothing tests for 0, so a high limit of 0 means the Nyquist
        ' frequency 1/(2·res). That is bin points/2, the highest index read below.
        If highlimit = Nothing Then
            highlimit = 1 / (tddata.res * 2)
        End If

        Four1(fdata, 1)

        Dim c As Integer = 0
        For i = 0 To points - 1
            ' Power is CAbs of the bin squared, doubled and divided by N². For N = 1024 the
            ' divisor is 1048576.
            bins(i, 0) = ((Math.Pow((CAbs(fdata(2 * i), fdata(2 * i + 1))), 2) * 2) / (Math.Pow(points, 2)))
            If i > 0 Then
                ' c counts phase turns across bins. It goes up when the previous bin has a
                ' negative real part and positive imaginary part and the current one has both
                ' negative, meaning the value crossed the negative real axis downward. It goes
                ' down on the reverse crossing. Adding c turns keeps the phase curve continuous
                ' there.
                If fdata(2 * i - 2) < 0 And fdata(2 * i - 1) > 0 And fdata(2 * i) < 0 And fdata(2 * i + 1) < 0 Then
                    c += 1
                ElseIf fdata(2 * i - 2) < 0 And fdata(2 * i - 1) < 0 And fdata(2 * i) < 0 And fdata(2 * i + 1) >= 0 Then
                    c -= 1
                End If
            End If

            ' My.Settings.FT_rad selects radians or degrees, and the turn size of 2π or 360
            ' follows that unit. PhaseUP and PhaseDown rely on the same setting.
            If My.Settings.FT_rad = True Then
                bins(i, 1) = CArg(fdata(2 * i), fdata(2 * i + 1)) + c * 2 * Math.PI
            Else
                bins(i, 1) = CArg(fdata(2 * i), fdata(2 * i + 1)) * 180 / Math.PI + c * 360
            End If
        Next

        ' The limits become integer bin indices by dividing by the bin width and rounding on
        ' conversion to Integer. Example: 100 with binWidth 0.488 gives bin 205.
        Dim imin As Integer = lowlimit / binWidth
        Dim imax As Integer = highlimit / binWidth
        Dim sbsMax, sbsMin, phaseMax, phaseMin As Double
        Dim ftResult As New FT
        ReDim ftResult.sbs(imax - imin)
        ReDim ftResult.phase(imax - imin)
        ftResult.res = binWidth
        ' The requested bins are copied from index 0 while tracking extremes. The first bin seeds
        ' both the maximum and the minimum, so ElseIf cannot miss a value.
        For j = imin To imax
            ftResult.sbs(j - imin) = bins(j, 0)
            ftResult.phase(j - imin) = bins(j, 1)
            If j = imin Then
                sbsMax = ftResult.sbs(j - imin)
                sbsMin = ftResult.sbs(j - imin)
                phaseMax = ftResult.phase(j - imin)
                phaseMin = ftResult.phase(j - imin)
            Else
                If ftResult.sbs(j - imin) > sbsMax Then
                    sbsMax = ftResult.sbs(j - imin)
                ElseIf ftResult.sbs(j - imin) < sbsMin Then
                    sbsMin = ftResult.sbs(j - imin)
                End If
                If ftResult.phase(j - imin) > phaseMax Then
                    phaseMax = ftResult.phase(j - imin)
                ElseIf ftResult.phase(j - imin) < phaseMin Then
                    phaseMin = ftResult.phase(j - imin)
                End If

            End If
        Next
        With ftResult
            .sMax = sbsMax
            .pMax = phaseMax
            .sMin = sbsMin
            .pMin = phaseMin
            .header = tddata.header
            .res = binWidth
        End With
        Return ftResult

    End Function

    ''' <summary>
    ''' This is an in-place radix-2 FFT over n/2 interleaved complex values. n must be twice a power
    ''' of two. Isign sets the sign of the exponent, and the output is not normalised.
    ''' </summary>
    Sub Four1(ByRef Data() As Double, ByVal Isign As Integer)

        Dim n, mmax, m, j, istep, i As Integer
        Dim wtemp, wr, wpr, wpi, wi, theta As Double
        Dim tempr, tempi As Double
        Dim swap As Double

        n = Data.Length
        j = 0
        ' This is the bit-reversal pass. j walks the bit-reversed order of i, and each pair is
        ' swapped only when j > i, so no pair is swapped twice.
        For i = 0 To n - 2 Step 2
            If (j > i) Then
                swap = Data(j)
                Data(j) = Data(i)
                Data(i) = swap
                swap = Data(j + 1)
                Data(j + 1) = Data(i + 1)
                Data(i + 1) = swap
            End If
            m = n >> 1
            Do While ((m >= 2) AndAlso (j > (m - 1)))
                j = j - m
                m = m >> 1
            Loop
            j = j + m
        Next i

        mmax = 2
        ' These are the butterfly stages. mmax doubles until it reaches n, combining transforms of
        ' length mmax/2 into length mmax.
        Do While (n > mmax)
            istep = 2 * mmax
            theta = Isign * (2 * Math.PI / mmax)
            ' The twiddle factor advances by a recurrence instead of calling Sin and Cos each
            ' step. wpr = −2sin²(θ/2) equals cos θ − 1, which keeps rounding error small.
            wtemp = Math.Sin(0.5 * theta)
            wpr = -2.0# * wtemp * wtemp
            wpi = Math.Sin(theta)
            wr = 1.0#
            wi = 0.0#
            For m = 1 To mmax - 1 Step 2
                For i = m - 1 To n - 1 Step istep
                    j = i + mmax
                    tempr = wr * Data(j) - wi * Data(j + 1)
                    tempi = wr * Data(j + 1) + wi * Data(j)
                    Data(j) = Data(i) - tempr
                    Data(j + 1) = Data(i + 1) - tempi
                    Data(i) = Data(i) + tempr
                    Data(i + 1) = Data(i + 1) + tempi
                Next i
                wtemp = wr
                wr = wtemp * wpr - wi * wpi + wr
                wi = wi * wpr + wtemp * wpi + wi
            Next m
            mmax = istep
        Loop

    End Sub

    ''' <summary>
    ''' One full turn is added to every stored phase value of the selected spectrum. The unit
    ''' follows FT_rad, as in FourierTransform.
    ''' </summary>
    Private Sub PhaseUP(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonPhaseUP.Click
        Dim ID As Integer = TreeView1.SelectedNode.Tag
        For j = 0 To Data(ID).FTData.phase.GetUpperBound(0)
            If My.Settings.FT_rad = True Then
                Data(ID).FTData.phase(j) = Data(ID).FTData.phase(j) + 2 * Math.PI
            Else
                Data(ID).FTData.phase(j) = Data(ID).FTData.phase(j) + 360
            End If
        Next
        ' The phase range, which Show All reads, moves by the same turn.
        Data(ID).FTData.pMax += If(My.Settings.FT_rad, 2 * Math.PI, 360)
        Data(ID).FTData.pMin += If(My.Settings.FT_rad, 2 * Math.PI, 360)
        graph(2).Refresh()
    End Sub

    ''' <summary>
    ''' One full turn is subtracted from every stored phase value, the reverse of PhaseUP.
    ''' </summary>
    Private Sub PhaseDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonPhaseDown.Click
        Dim ID As Integer = TreeView1.SelectedNode.Tag
        For j = 0 To Data(ID).FTData.phase.GetUpperBound(0)
            If My.Settings.FT_rad = True Then
                Data(ID).FTData.phase(j) = Data(ID).FTData.phase(j) - 2 * Math.PI
            Else
                Data(ID).FTData.phase(j) = Data(ID).FTData.phase(j) - 360
            End If
        Next
        ' The phase range, which Show All reads, moves by the same turn.
        Data(ID).FTData.pMax -= If(My.Settings.FT_rad, 2 * Math.PI, 360)
        Data(ID).FTData.pMin -= If(My.Settings.FT_rad, 2 * Math.PI, 360)
        graph(2).Refresh()
    End Sub

#End Region

End Class
