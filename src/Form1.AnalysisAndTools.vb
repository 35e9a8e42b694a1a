' Computes derived spectra from Fourier-transformed data and runs the graph tool buttons and tab
' switching on the main form. The two analysis handlers take the data set behind the selected tree
' node and a reference picked in a combo box, pair their spectra point by point, store the result
' back into Data, register it in Plotorder and the tree, and set axis limits before calling
' axisboxChange. The refractive-index path solves n and k for each frequency by fixed-point
' iteration in NKCalc. NKCalc relies on Refterm1 and small complex helpers that carry each complex
' number as separate real and imaginary Doubles. The tool-button handlers keep the mouse modes
' mutually exclusive and set the graph cursor, and the tab handler enables controls only when that
' tab's Plotorder list has entries past index 0.
Option Explicit On

Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Analysis"

    ''' <summary>
    ''' Builds transmittance or absorbance of the selected data set against the reference picked in
    ''' ComboBox2. With Abs_Abs off, each point is 100·sample/reference, so sbs 50 over 100 gives
    ''' 50. With it on, the value is -log10 of the ratio (0.301 for 0.5) when Abs_Log10 is set, and
    ''' the natural-log form (0.693) otherwise.
    ''' </summary>
    Private Sub ABS(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbs.Click, TSButtonAbs.Click
        Dim p, p0, np As Integer
        Dim hadResult As Boolean
        TSButtonZoomIn.Checked = False
        TSButtonZoomOut.Checked = False
        TSButtonOffset.Checked = False
        TSButtonRemovePeak.Checked = False
        Cursor.Current = Cursors.WaitCursor
        ' A stored result with res = 0 counts as none. The flag decides below whether the data set
        ' keeps its plot entry or is appended as a new one.
        If Data(TreeView1.SelectedNode.Tag).ABData.res = 0 Then
            hadResult = False
        Else : hadResult = True
        End If

        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Set reference")
            Exit Sub
        End If
        p = TreeView1.SelectedNode.Tag
        ' Combo entries map to Plotorder(1) starting at element 1, so element 0 of the list is
        ' never offered as a reference.
        np = Plotorder(1)(ComboBox2.SelectedIndex + 1)
        ' Points are paired by index, so both spectra must share the same frequency step;
        ' differences up to 0.0001 are accepted.
        If Math.Abs(Data(p).FTData.res - Data(np).FTData.res) > 0.0001 Then
            MsgBox("Resolution Missmatch!")
            Exit Sub
        End If
        Dim absResult As Abs = Nothing
        ' Only the overlapping length is used. The longer spectrum is cut to the shorter one's
        ' upper bound, and fMax is recomputed from that count: fMin 0, res 0.5 and p0 200 give
        ' fMax 100.
        p0 = Math.Min(Data(p).FTData.sbs.GetUpperBound(0), Data(np).FTData.sbs.GetUpperBound(0))
        absResult.res = Data(p).FTData.res
        absResult.fMin = Data(p).FTData.fMin
        absResult.fMax = Data(p).FTData.fMin + Data(p).FTData.res * p0
        ReDim absResult.abs(p0)
        Dim Amin, Amax As Double
        For i As Integer = 0 To p0
            If My.Settings.Abs_Abs = False Then
                absResult.abs(i) = 100 * (Data(p).FTData.sbs(i) / Data(np).FTData.sbs(i))
            Else
                If My.Settings.Abs_Log10 = True Then
                    absResult.abs(i) = -Log10(Data(p).FTData.sbs(i) / Data(np).FTData.sbs(i))
                Else
                    absResult.abs(i) = -Log(Data(p).FTData.sbs(i) / Data(np).FTData.sbs(i))
                End If
            End If
            ' The first point seeds both extremes. After that a value can beat at most one of
            ' them, so ElseIf is enough.
            If i = 0 Then
                Amin = absResult.abs(0)
                Amax = absResult.abs(0)
            Else
                If absResult.abs(i) < Amin Then
                    Amin = absResult.abs(i)
                ElseIf absResult.abs(i) > Amax Then
                    Amax = absResult.abs(i)
                End If
            End If
        Next
        absResult.aMax = Amax
        absResult.aMin = Amin
        absResult.header = "-Absorbance-" + Environment.NewLine + "Reference : " + ComboBox2.SelectedItem.ToString + Environment.NewLine + Environment.NewLine + Data(TreeView1.SelectedNode.Tag).FTData.header
        Data(p).ABData = absResult
        ' An existing result keeps its place in the plot order and tab 3 is selected. A first
        ' result is appended to Plotorder(3), which grows by one, and gets a tree entry.
        If hadResult = True Then
            ChangePlotOrder(3, TreeView1.SelectedNode.Tag)
            TabControl1.SelectedIndex = 3
        Else
            ReDim Preserve Plotorder(3)(Plotorder(3).GetUpperBound(0) + 1)
            Plotorder(3)(Plotorder(3).GetUpperBound(0)) = TreeView1.SelectedNode.Tag
            TreeView_AddItem(TreeView1.SelectedNode.Tag, 3)
        End If
        axisbox(3).Xmin = Data(TreeView1.SelectedNode.Tag).ABData.fMin
        axisbox(3).Xmax = Data(TreeView1.SelectedNode.Tag).ABData.fMax
        ' Percent mode uses a fixed -5 to 110 window. Log mode pads the data range by 5% on each
        ' side, so aMin 0.1 and aMax 2.1 (range 2.0, pad 0.1) give 0.0 to 2.2.
        If My.Settings.Abs_Abs = False Then
            axisbox(TabControl1.SelectedIndex).Ymax = 110
            axisbox(TabControl1.SelectedIndex).Ymin = -5
        Else
            axisbox(3).Ymin = Data(TreeView1.SelectedNode.Tag).ABData.aMin - (Data(TreeView1.SelectedNode.Tag).ABData.aMax - Data(TreeView1.SelectedNode.Tag).ABData.aMin) * 0.05
            axisbox(3).Ymax = Data(TreeView1.SelectedNode.Tag).ABData.aMax + (Data(TreeView1.SelectedNode.Tag).ABData.aMax - Data(TreeView1.SelectedNode.Tag).ABData.aMin) * 0.05
        End If
        TabControl1.SelectedTab = TabPage5
        axisboxChange()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Solves refractive index n and extinction k of the selected sample against the reference
    ''' chosen in ComboBox4, one frequency point at a time, from the magnitudes and phases of both
    ''' transforms. The n curve is shown on tab 4 and the k curve on tab 5.
    ''' </summary>
    Private Sub CalcNK(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNK.Click, TSButtonNK.Click
        Dim p, p0, np As Integer
        Dim hadResult As Boolean
        TSButtonZoomIn.Checked = False
        TSButtonZoomOut.Checked = False
        TSButtonOffset.Checked = False
        TSButtonRemovePeak.Checked = False
        Cursor.Current = Cursors.WaitCursor
        If Data(TreeView1.SelectedNode.Tag).NKData.res = 0 Then
            hadResult = False
        Else : hadResult = True
        End If

        If ComboBox4.SelectedIndex = -1 Then
            MsgBox("Set reference")
            Exit Sub
        End If
        p = TreeView1.SelectedNode.Tag
        np = Plotorder(1)(ComboBox4.SelectedIndex + 1)
        ' The tolerance here is 1e-6, tighter than in ABS, because points are again paired by
        ' index.
        If Math.Abs(Data(p).FTData.res - Data(np).FTData.res) > 0.000001 Then
            MsgBox("Resolution Missmatch!")
            Exit Sub
        End If
        ' Rejects data whose first point lies above zero frequency. Index 0 is never solved and
        ' only takes the initial guesses, so it must not stand for a real positive frequency.
        If Data(p).FTData.fMin > 0 Or Data(np).FTData.fMin > 0 Then
            MsgBox("Frequency Range Error")
            Exit Sub
        End If

        Dim nkResult As nk = Nothing
        p0 = Math.Min(Data(p).FTData.sbs.GetUpperBound(0), Data(np).FTData.sbs.GetUpperBound(0))
        nkResult.res = Data(p).FTData.res
        nkResult.fMin = Data(p).FTData.fMin
        nkResult.fMax = Data(p).FTData.fMin + Data(p).FTData.res * p0
        ReDim nkResult.n(p0)
        ReDim nkResult.k(p0)
        Dim ph(1) As Double
        ' The loop starts at 1 because NKCalc divides by v, which is zero at zero frequency. The
        ' guesses stored here also seed the minimum and maximum.
        nkResult.n(0) = CDbl(TextBox1.Text)
        nkResult.k(0) = CDbl(TextBox2.Text)
        nkResult.nMin = nkResult.n(0)
        nkResult.kMin = nkResult.k(0)
        nkResult.nMax = nkResult.n(0)
        nkResult.kMax = nkResult.k(0)
        Dim pp, ps As Double

        For i As Integer = 1 To p0
            ' Phase arrays hold radians or degrees depending on FT_rad, while NKCalc works in
            ' radians; 90 degrees becomes π/2.
            If My.Settings.FT_rad = True Then
                pp = Data(p).FTData.phase(i)                            'Sample Phase In Rad Format
                ps = Data(np).FTData.phase(i)                           'Ref    Phase
            Else
                pp = Data(p).FTData.phase(i) / 180 * Math.PI            'Convert to Rad Format
                ps = Data(np).FTData.phase(i) / 180 * Math.PI
            End If
            ' Every point starts the iteration from the same TextBox1 and TextBox2 values, not
            ' from the previous point's answer, so points are solved independently.
            Try
                ph = NKCalc(nkResult.fMin + nkResult.res * i, Data(p).FTData.sbs(i), pp, Data(np).FTData.sbs(i), ps, CDbl(TextBox3.Text), CDbl(TextBox1.Text), CDbl(TextBox2.Text))
            Catch ex As OverflowException
                MsgBox("System overflow at datapoint " & i)
            End Try
            ' NKCalc returns Nothing when its limits or pass count are exceeded. The handler then
            ' leaves without storing anything, so an earlier NKData stays as it was.
            If ph Is Nothing Then
                Exit Sub
            End If
            nkResult.n(i) = ph(0)
            nkResult.k(i) = ph(1)
            If nkResult.n(i) < nkResult.nMin Then
                nkResult.nMin = nkResult.n(i)
            ElseIf nkResult.n(i) > nkResult.nMax Then
                nkResult.nMax = nkResult.n(i)
            End If
            If nkResult.k(i) < nkResult.kMin Then
                nkResult.kMin = nkResult.k(i)
            ElseIf nkResult.k(i) > nkResult.kMax Then
                nkResult.kMax = nkResult.k(i)
            End If
        Next
        nkResult.header = "-Refractive Index-" + Environment.NewLine + _
                     "Reference : " + ComboBox4.SelectedItem.ToString + Environment.NewLine + _
                     "Initial n : " + TextBox1.Text + " mm" + Environment.NewLine + _
                     "Initial k : " + TextBox2.Text + " mm" + Environment.NewLine + _
                     "Thickness : " + TextBox3.Text + " mm" + Environment.NewLine + _
                     "Reflection : " + NumericUpDown5.Value.ToString + Environment.NewLine + Environment.NewLine + _
                     Data(TreeView1.SelectedNode.Tag).FTData.header

        Data(p).NKData = nkResult
        Dim a As Integer
        ' n and k come from the same NKData, so the data set is registered in both plot lists.
        ' Only tab 4 gets a tree entry through TreeView_AddItem.
        If hadResult = True Then
            ChangePlotOrder(4, TreeView1.SelectedNode.Tag)
            ChangePlotOrder(5, TreeView1.SelectedNode.Tag)
            TabControl1.SelectedIndex = 4
        Else
            ReDim Preserve Plotorder(4)(Plotorder(4).GetUpperBound(0) + 1)
            ReDim Preserve Plotorder(5)(Plotorder(5).GetUpperBound(0) + 1)
            Plotorder(4)(Plotorder(4).GetUpperBound(0)) = TreeView1.SelectedNode.Tag
            Plotorder(5)(Plotorder(5).GetUpperBound(0)) = TreeView1.SelectedNode.Tag
            TreeView_AddItem(TreeView1.SelectedNode.Tag, 4)
        End If
        ' The k tab's limits, padded by 5%, are written straight into graph(5)'s window and
        ' appended to AXLog(5, 0..3) as Xmin, Xmax, Ymin and Ymax. The n tab's limits only go
        ' through axisbox(4) before axisboxChange.
        axisbox(5).Xmin = Data(TreeView1.SelectedNode.Tag).NKData.fMin
        axisbox(5).Xmax = Data(TreeView1.SelectedNode.Tag).NKData.fMax
        axisbox(5).Ymin = Data(TreeView1.SelectedNode.Tag).NKData.kMin - (Data(TreeView1.SelectedNode.Tag).NKData.kMax - Data(TreeView1.SelectedNode.Tag).NKData.kMin) * 0.05
        axisbox(5).Ymax = Data(TreeView1.SelectedNode.Tag).NKData.kMax + (Data(TreeView1.SelectedNode.Tag).NKData.kMax - Data(TreeView1.SelectedNode.Tag).NKData.kMin) * 0.05
        graph(5).WXmin = axisbox(5).Xmin
        graph(5).WXmax = axisbox(5).Xmax
        graph(5).WYmin = axisbox(5).Ymin
        graph(5).WYmax = axisbox(5).Ymax
        For a = 0 To 3
            ' All four rows grow together, so the lines below can index rows 2 and 3 with the
            ' upper bounds of rows 0 and 1.
            ReDim Preserve AXLog(5, a)(AXLog(5, a).GetUpperBound(0) + 1)
        Next
        AXLog(5, 0)(AXLog(5, 0).GetUpperBound(0)) = axisbox(5).Xmin
        AXLog(5, 1)(AXLog(5, 1).GetUpperBound(0)) = axisbox(5).Xmax
        AXLog(5, 2)(AXLog(5, 0).GetUpperBound(0)) = axisbox(5).Ymin
        AXLog(5, 3)(AXLog(5, 1).GetUpperBound(0)) = axisbox(5).Ymax
        axisbox(4).Xmin = Data(TreeView1.SelectedNode.Tag).NKData.fMin
        axisbox(4).Xmax = Data(TreeView1.SelectedNode.Tag).NKData.fMax
        axisbox(4).Ymin = Data(TreeView1.SelectedNode.Tag).NKData.nMin - (Data(TreeView1.SelectedNode.Tag).NKData.nMax - Data(TreeView1.SelectedNode.Tag).NKData.nMin) * 0.05
        axisbox(4).Ymax = Data(TreeView1.SelectedNode.Tag).NKData.nMax + (Data(TreeView1.SelectedNode.Tag).NKData.nMax - Data(TreeView1.SelectedNode.Tag).NKData.nMin) * 0.05
        axisboxChange()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Runs a fixed-point iteration from a guess (n, k). Each pass computes the slab factor in
    ''' Refterm1, takes a new n from the phase difference and a new k from the power ratio, and
    ''' repeats until n changes by less than nk_syuusoku. Returns {n, k}, or Nothing after a
    ''' message.
    ''' </summary>
    Private Function NKCalc(ByVal freq As Double, ByVal srcS As Double, ByVal srcP As Double, _
                            ByVal refS As Double, ByVal refP As Double, ByVal thickness As Double, _
                            ByVal n As Double, ByVal k As Double) As Double()

        Dim v, nx, kx As Double
        Dim ph(1) As Double
        Dim finish As Boolean = False
        Dim passes As Integer = 0
        While finish = False
            '-----refractive index of the sample and refection coefficients of the sample measurement
            v = (2 * PI * thickness * freq) / VC
            ' The phase the sample adds over the reference, corrected by the slab factor's
            ' argument, equals (n − 1)·v. A difference of 0.5 rad, argument 0 and v = 1 give nx =
            ' 1.5. The last argument is the number of internal reflections kept.
            nx = ((srcP - refP + Refterm1(n, k, v, CInt(NumericUpDown5.Value))(1)) / v) + 1
            ' k comes from the power ratio divided by |slab term|², over 2v. A ratio of e^-1
            ' with |term| = 1 and v = 20.96 gives k ≈ 0.024.
            kx = -Log(srcS / refS / Refterm1(n, k, v, NumericUpDown5.Value)(0) ^ 2) / (v * 2) 'k≒a2
            ' Only n is tested for convergence; k is whatever the final pass produced. n and k are
            ' still updated on the converging pass, so the pair returned is the newest estimate.
            If Math.Abs(n - nx) < My.Settings.nk_syuusoku Then
                finish = True
            End If
            n = nx
            k = kx
            ' The limits are checked after the update, so a pass that converges beyond them also
            ' returns Nothing. The caller treats Nothing as abort. They hold either way from 0, NaN
            ' fails them, and a point not settled after 1000 passes is given up as well.
            passes += 1
            If Not (Math.Abs(n) <= 1000000 And Math.Abs(k) <= 100000) Or passes > 1000 Then
                MsgBox("Parameter Overflow")
                Return Nothing
            End If
        End While
        ph(0) = n
        ph(1) = k
        Return ph
    End Function
    ''' <summary>
    ''' Returns the magnitude and argument of the slab transmission factor for complex index ñ = n −
    ''' ik at phase scale phi. The factor is 4ñ/(ñ+1)² times 1 + c + c² + … + c^l, where c =
    ''' ((ñ−1)/(ñ+1))²·e^(−2i·phi·ñ). l counts the round trips kept, and l = 0 leaves only the
    ''' interface factor.
    ''' </summary>
    Private Function Refterm1(ByVal n As Double, ByVal k As Double, ByVal phi As Double, ByVal l As Single) As Double()
        Dim p As Single
        Dim r() As Double
        Dim cpr, cpi As Double
        Dim coefR, coefI, crr, cri, cer, cei, cmr(), cmi() As Double
        ReDim cmr(l), cmi(l), r(1)
        '----------------------------Definition of complex refractive index
        coefR = (4 * CDivR(n, -k, CMulR(n + 1, -k, n + 1, -k), CMulI(n + 1, -k, n + 1, -k)))
        coefI = (4 * CDivI(n, -k, CMulR(n + 1, -k, n + 1, -k), CMulI(n + 1, -k, n + 1, -k)))
        crr = CSqaR(CDivR(n - 1, -k, n + 1, -k), CDivI(n - 1, -k, n + 1, -k))
        cri = CSqaI(CDivR(n - 1, -k, n + 1, -k), CDivI(n - 1, -k, n + 1, -k))
        cer = ((Exp(-2 * phi * k) * CMulR(crr, cri, Cos(-2 * phi * n), Sin(-2 * phi * n))))
        cei = ((Exp(-2 * phi * k) * CMulI(crr, cri, Cos(-2 * phi * n), Sin(-2 * phi * n))))
        '----------------------------
        cpr = 1
        cpi = 0
        ' cmr and cmi hold the successive powers c^p, and cpr and cpi hold their running sum.
        ' Power 0 is 1, so the sum starts at 1 before any round trip is added.
        cmr(0) = 1
        cmi(0) = 0
        If l > 0 Then
            For p = 1 To l
                cmr(p) = (CMulR(cmr(p - 1), cmi(p - 1), cer, cei))
                cmi(p) = (CMulI(cmr(p - 1), cmi(p - 1), cer, cei))
                cpr += cmr(p)
                cpi += cmi(p)
            Next
        End If
        ' NKCalc squares this magnitude to correct the power ratio and adds this argument to the
        ' phase difference.
        r(0) = CAbs(CMulR(coefR, coefI, cpr, cpi), CMulI(coefR, coefI, cpr, cpi))     '|r|
        r(1) = CArg(CMulR(coefR, coefI, cpr, cpi), CMulI(coefR, coefI, cpr, cpi))     'arg
        Return r
    End Function
#Region "ComplexCalc"
    ''' <summary>
    ''' Complex numbers are passed as (real, imaginary) pairs. The real part of (a+ib)(c+id) is ac −
    ''' bd, so (1+2i)(3+4i) gives −5.
    ''' </summary>
    Private Function CMulR(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double) As Double
        Return a * c - b * d
    End Function
    ''' <summary>
    ''' The imaginary part is bc + ad, which is 10 in the same example.
    ''' </summary>
    Private Function CMulI(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double) As Double
        Return b * c + a * d
    End Function
    ''' <summary>
    ''' The real part of (a+ib)/(c+id). A zero denominator gives infinity or NaN in Double
    ''' arithmetic, not an exception.
    ''' </summary>
    Private Function CDivR(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double) As Double
        Return (a * c + b * d) / (c ^ 2 + d ^ 2)
    End Function
    ''' <summary>
    ''' (1+i)/(1−i) = i, so this returns 1 while CDivR returns 0.
    ''' </summary>
    Private Function CDivI(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double) As Double
        Return (b * c - a * d) / (c ^ 2 + d ^ 2)
    End Function
    ''' <summary>
    ''' Square of a+ib; CSqaI supplies the 2ab imaginary part.
    ''' </summary>
    Private Function CSqaR(ByVal a As Double, ByVal b As Double) As Double
        Return a ^ 2 - b ^ 2
    End Function
    Private Function CSqaI(ByVal a As Double, ByVal b As Double) As Double
        Return 2 * a * b
    End Function
    Private Function CAbs(ByVal a As Double, ByVal b As Double) As Double
        Return Math.Sqrt(a ^ 2 + b ^ 2)
    End Function
    ''' <summary>
    ''' Returns the argument in radians, within (−π, π]. Because a = 0 is handled first, 0 + 0i
    ''' gives π/2 where Atan2 alone would give 0.
    ''' </summary>
    Private Function CArg(ByVal a As Double, ByVal b As Double) As Double
        If a = 0 And b >= 0 Then
            Return PI / 2
        ElseIf a = 0 And b < 0 Then
            Return -PI / 2
        Else
            Return Math.Atan2(b, a)
        End If
    End Function
#End Region
#End Region

#Region "Button"
    ''' <summary>
    ''' Clears the mode toggles at TButton1 indices 0–3 and 6–7, clears remove-peak, and resets the
    ''' current tab's graph cursor; indices 4 and 5 are left alone. It runs on the analysis, remove,
    ''' zoom-back, show-all, offset and phase-step buttons, and tab changes call it directly.
    ''' </summary>
    Private Sub TButton_CancelCheck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFT.Click, ButtonAbs.Click, TSButtonAbs.Click, TSButtonFT.Click, ButtonNK.Click, TSButtonNK.Click, TSButtonRemove.Click, TSButtonZoomBack.Click, TSButtonShowAll.Click, TSButtonOffsetRes.Click, TSButtonOffsetPlus.Click, TSButtonOffsetMinus.Click, TSButtonPhaseUP.Click, TSButtonPhaseDown.Click
        Dim l As Integer
        For l = 0 To 3
            TButton1(l).Checked = False
        Next
        For l = 6 To 7
            TButton1(l).Checked = False
        Next
        TSButtonRemovePeak.Checked = False
        graph(TabControl1.SelectedIndex).Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each mode handler below follows one pattern: when checked it unchecks the other modes and
    ''' sets its own cursor, and when unchecked it restores the default cursor. This one leaves
    ''' index 0 alone and clears the status text on uncheck.
    ''' </summary>
    Private Sub ToolStripPos1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonPos1.CheckedChanged
        If TSButtonPos1.Checked = True Then
            Dim l As Integer
            For l = 1 To 3
                TButton1(l).Checked = False
            Next
            For l = 6 To 7
                TButton1(l).Checked = False
            Next
            ' Unchecking remove-peak runs its handler, whose else branch sets the default cursor,
            ' so this mode's cursor is set afterwards.
            TSButtonRemovePeak.Checked = False
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Cross
        Else
            Me.StatusLabel1.Text = ""
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Leaves index 1 alone. On uncheck it turns off csshow and refreshes the graph so the change
    ''' is redrawn.
    ''' </summary>
    Private Sub ToolStripPos2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonPos2.CheckedChanged
        If TSButtonPos2.Checked = True Then
            TButton1(0).Checked = False
            Dim l As Integer
            For l = 2 To 3
                TButton1(l).Checked = False
            Next
            For l = 6 To 7
                TButton1(l).Checked = False
            Next
            TSButtonRemovePeak.Checked = False
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Cross
        Else
            graph(TabControl1.SelectedIndex).csshow = False
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Default
            graph(TabControl1.SelectedIndex).Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Leaves index 2 alone.
    ''' </summary>
    Private Sub ToolStripZoomIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonZoomIn.CheckedChanged
        If TSButtonZoomIn.Checked = True Then
            TButton1(3).Checked = False
            Dim l As Integer
            For l = 0 To 1
                TButton1(l).Checked = False
            Next
            For l = 6 To 7
                TButton1(l).Checked = False
            Next
            TSButtonRemovePeak.Checked = False
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Cross
        Else
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Leaves index 3 alone.
    ''' </summary>
    Private Sub ToolStripZoomOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonZoomOut.CheckedChanged
        If TSButtonZoomOut.Checked = True Then
            Dim l As Integer
            For l = 0 To 2
                TButton1(l).Checked = False
            Next
            For l = 6 To 7
                TButton1(l).Checked = False
            Next
            TSButtonRemovePeak.Checked = False
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Cross
        Else
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Unchecks indices 0–3 and 7 but not 6, and uses the four-way move cursor.
    ''' </summary>
    Private Sub ToolStripHand_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonHand.CheckedChanged
        If TSButtonHand.Checked = True Then
            Dim l As Integer
            For l = 0 To 3
                TButton1(l).Checked = False
            Next
            TButton1(7).Checked = False
            TSButtonRemovePeak.Checked = False
            graph(TabControl1.SelectedIndex).Cursor = Cursors.SizeAll
        Else
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Unchecks indices 0–3 and 6 but not 7, and uses the horizontal split cursor.
    ''' </summary>
    Private Sub ToolStripOffset_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonOffset.CheckedChanged
        If TSButtonOffset.Checked = True Then
            Dim l As Integer
            For l = 0 To 3
                TButton1(l).Checked = False
            Next
            TButton1(6).Checked = False
            TSButtonRemovePeak.Checked = False
            graph(TabControl1.SelectedIndex).Cursor = Cursors.HSplit
        Else
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Unchecks indices 0–3 and 6–7 but not the remove-peak button itself.
    ''' </summary>
    Private Sub ToolStripRemovePeak_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonRemovePeak.CheckedChanged
        If TSButtonRemovePeak.Checked = True Then
            Dim l As Integer
            For l = 0 To 3
                TButton1(l).Checked = False
            Next
            For l = 6 To 7
                TButton1(l).Checked = False
            Next
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Cross
        Else
            graph(TabControl1.SelectedIndex).Cursor = Cursors.Default
        End If
    End Sub
#End Region

#Region "Change Tab"
    ''' <summary>
    ''' Enables the tab's graph, group, axis and info panels, the tools and the file actions only
    ''' when its Plotorder list has an entry past index 0; otherwise it disables them all.
    ''' </summary>
    Private Sub TabControl1_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim l As Integer
        Dim s As String
        Dim index As Integer
        Dim x As System.Windows.Forms.TreeNode = Nothing
        Dim z As System.Windows.Forms.TreeNode = Nothing
        index = TabControl1.SelectedIndex
        s = Nothing
        If Plotorder(index).GetUpperBound(0) > 0 Then
            graph(index).Enabled = True
            Group(index).Enabled = True
            axisbox(index).Enabled = True
            infobox(index).Enabled = True
            ' Tab 1 also enables Group(2), the group of tab 2.
            If index = 1 Then
                Group(2).Enabled = True
            End If
            For l = 0 To 13
                TButton1(l).Enabled = True
            Next
            ' The usable TButton2 pair depends on the tab: 0 and 1 on tab 0, 4 and 5 on tab 1, 2
            ' and 3 on tab 2, and none on tabs 3 to 5.
            Select Case index
                Case 0
                    TButton2(0).Enabled = True
                    TButton2(1).Enabled = True
                    TButton2(2).Enabled = False
                    TButton2(3).Enabled = False
                    TButton2(4).Enabled = False
                    TButton2(5).Enabled = False
                Case 1
                    TButton2(0).Enabled = False
                    TButton2(1).Enabled = False
                    TButton2(2).Enabled = False
                    TButton2(3).Enabled = False
                    TButton2(4).Enabled = True
                    TButton2(5).Enabled = True
                Case 2
                    TButton2(0).Enabled = False
                    TButton2(1).Enabled = False
                    TButton2(2).Enabled = True
                    TButton2(3).Enabled = True
                    TButton2(4).Enabled = False
                    TButton2(5).Enabled = False
                Case 3 To 5
                    TButton2(0).Enabled = False
                    TButton2(1).Enabled = False
                    TButton2(2).Enabled = False
                    TButton2(3).Enabled = False
                    TButton2(4).Enabled = False
                    TButton2(5).Enabled = False
            End Select

            ToolStripSave.Enabled = True
            ToolStripPrint.Enabled = True
            ToolStripPreview.Enabled = True
            ToolStripCopyData.Enabled = True
            ToolStripCopyImage.Enabled = True
            ' Switching tabs drops any active mouse mode.
            TButton_CancelCheck(Nothing, Nothing)

            ' Selects the child node whose text matches this tab's name under the current data
            ' set, moving from a child node to its parent first. If no child matches, the
            ' selection stays as it was.
            Select Case TabControl1.SelectedIndex
                Case 0 : s = "Time Domain"
                Case 1 : s = "Single Beam"
                Case 2 : s = "Phase"
                Case 3 : s = "Absorbance"
                Case 4 : s = "n"
                Case 5 : s = "k"
            End Select
            x = TreeView1.SelectedNode
            If TreeView1.SelectedNode.Level = 1 Then
                x = TreeView1.SelectedNode.Parent
            End If
            For Each z In x.Nodes
                If z.Text = s Then
                    TreeView1.SelectedNode = z
                End If
            Next
        Else
            graph(index).Enabled = False
            Group(index).Enabled = False
            axisbox(index).Enabled = False
            infobox(index).Enabled = False
            ToolStripSave.Enabled = False
            ToolStripPrint.Enabled = False
            ToolStripPreview.Enabled = False
            ToolStripCopyData.Enabled = False
            ToolStripCopyImage.Enabled = False

            For l = 0 To 13
                TButton1(l).Enabled = False
            Next
            For l = 0 To 5
                TButton2(l).Enabled = False
            Next
        End If

    End Sub
#End Region

End Class
