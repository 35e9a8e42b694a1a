''' <summary>
''' Fourier transform, absorbance and n,k: the rules, branches and error paths they rest on.
''' </summary>
Public Class AnalysisTests

    ''' <summary>
    ''' The shared default settings instance; the absorbance test writes Abs_Abs and Abs_Log10 into
    ''' it before opening spectra.
    ''' </summary>
    Private Shared ReadOnly Settings As WindowsApplication1.My.MySettings = WindowsApplication1.My.MySettings.Default

    ''' <summary>
    ''' Opens n samples of dt 0.1 ps given by value and transforms them with the main window's
    ''' FT group as it stands after prepare.
    ''' </summary>
    Private Shared Function Transform(ByVal h As Harness, ByVal n As Integer, ByVal value As Func(Of Integer, Double), ByVal prepare As Action) As FT
        ' A comment line, then one "time,value" row per sample. Str writes a point as the decimal
        ' mark and a leading space for non-negative numbers, hence Trim; for i = 3 the row starts
        ' "0.3,".
        Dim text As String = "# signal" & vbLf & String.Join(vbLf, Enumerable.Range(0, n).Select(Function(i) Str(i * 0.1).Trim() & "," & Str(value(i)).Trim())) & vbLf
        ' OpenTDD takes an array of paths, so the path goes in a string array that is itself the
        ' single argument.
        h.CallPrivate("OpenTDD", New Object() {New String() {Harness.TempFile("signal.txt", text)}})
        ' The newest top-level node is the file just opened, so its "Time Domain" child is the
        ' data the FT button works on.
        h.SelectNode(h.Form.TreeView1.Nodes.Count - 1, "Time Domain")
        h.Form.TabControl1.SelectedIndex = 0
        prepare()
        h.Form.ButtonFT.PerformClick()
        ' The transform is expected to be the last entry in Module1.Data, which is where the file
        ' just opened was added.
        Return Module1.Data(Module1.Data.GetUpperBound(0)).FTData
    End Function

    <Fact>
    Public Sub ASineOfKnownFrequencyPeaksInItsBinAndZeroFillingDoublesThePoints()
        Using h As New Harness
            ' 1.25 THz over 64 samples of 0.1 ps: bins of 1/6.4 THz, so bin 8.
            Dim sine As Func(Of Integer, Double) = Function(i) Math.Sin(2 * Math.PI * 1.25 * i * 0.1)
            Dim ft As FT = Transform(h, 64, sine, Sub() h.Form.ComboBox1.SelectedIndex = 0)
            Assert.Equal(8, Array.IndexOf(ft.sbs, ft.sbs.Max()))
            ' 64 points give 64/2 + 1 = 33 bins, 0 to 32.
            Assert.Equal(33, ft.sbs.Length)
            ' Index 1 zero-fills to 128 points: 128/2 + 1 = 65 bins at half the bin width, so the
            ' same 1.25 THz lands in bin 16.
            Dim filled As FT = Transform(h, 64, sine, Sub() h.Form.ComboBox1.SelectedIndex = 1)
            Assert.Equal(65, filled.sbs.Length)
            Assert.Equal(ft.res / 2, filled.res, 12)
            Assert.Equal(16, Array.IndexOf(filled.sbs, filled.sbs.Max()))
        End Using
    End Sub

    <Fact>
    Public Sub TheInputRangeIsAllDataTheDisplayedSpanOrFromTo()
        Using h As New Harness
            ' A Gaussian centred on sample 20, 2.0 ps, about 3 samples wide, so it lies inside
            ' every input range tried below.
            Dim pulse As Func(Of Integer, Double) = Function(i) Math.Exp(-((i - 20) / 3.0) ^ 2)
            ' CheckBox1 takes all data: samples 0 to 63 at 0.1 ps span 0 to 6.3.
            Dim all As FT = Transform(h, 64, pulse, Sub() h.Form.CheckBox1.Checked = True)
            Assert.Contains("Input Range : 0 - 6.3", all.header)
            Dim shown As FT = Transform(h, 64, pulse, Sub()
                                                          ' CheckBox3 takes the span shown on graph0, set here
                                                          ' to 1 to 3.
                                                          h.Form.CheckBox3.Checked = True
                                                          h.Form.graph0.WXmin = 1
                                                          h.Form.graph0.WXmax = 3
                                                      End Sub)
            Assert.Contains("Input Range : 1 - 3", shown.header)
            Dim fromTo As FT = Transform(h, 64, pulse, Sub()
                                                           ' With both boxes clear the range comes from the two
                                                           ' numeric boxes.
                                                           h.Form.CheckBox3.Checked = False
                                                           h.Form.CheckBox1.Checked = False
                                                           h.Form.NumericUpDown1.Value = 0.5D
                                                           h.Form.NumericUpDown4.Value = 2.1D
                                                       End Sub)
            Assert.Contains("Input Range : 0.5 - 2.1", fromTo.header)
            ' 17 samples fill 32 points.
            Assert.Equal(1 / 3.2, fromTo.res, 9)
        End Using
    End Sub

    ''' <summary>
    ''' A single sample of 1 at position k gives a flat power 2 w(k)^2 / points^2, so bin 0 tells
    ''' the window's weight there. The record has 33 samples: k = 16 is half way, 32 the end.
    ''' </summary>
    <Theory>
    <InlineData(0, 1.0, 1.0)>
    <InlineData(1, 0.25, 0.0)>
    <InlineData(2, 0.5, 0.0)>
    <InlineData(3, 0.34, 0.0)>
    <InlineData(4, 0.34401, 0.0049)>
    <InlineData(5, 0.54, 0.08)>
    <InlineData(6, 0.5, 0.0)>
    Public Sub EachApodizationWindowStartsAtFullWeightAndFallsAsItShould(ByVal window As Integer, ByVal halfWay As Double, ByVal atEnd As Double)
        Using h As New Harness
            ' k = 0, 16 and 32 probe the window at its start, middle and end.
            For Each k In New Integer() {0, 16, 32}
                Dim ft As FT = Transform(h, 33, Function(i) If(i = k, 1.0, 0.0), Sub() h.Form.ComboBox3.SelectedIndex = window)
                ' This inverts the power formula above with 64 points: weight = sqrt(sbs(0) * 64^2
                ' / 2). For window 0 a sample of 1 gives 2/4096, so weight 1.
                Dim weight As Double = Math.Sqrt(ft.sbs(0) * 64 * 64 / 2)
                Assert.Equal(If(k = 0, 1.0, If(k = 16, halfWay, atEnd)), weight, 4)
            Next
        End Using
    End Sub

    <Theory>
    <InlineData(False, True, 50.0)>
    <InlineData(True, True, 0.30103)>
    <InlineData(True, False, 0.693147)>
    Public Sub AbsorbanceIsTransmittanceInPercentOrMinusLog10OrMinusLn(ByVal absorbance As Boolean, ByVal log10 As Boolean, ByVal expected As Double)
        Using h As New Harness
            ' Abs_Abs False gives transmittance in percent. True gives -log10 when Abs_Log10 is
            ' set and -ln otherwise. For a ratio of 0.5 these are 50, 0.30103 and 0.693147.
            Settings.Abs_Abs = absorbance
            Settings.Abs_Log10 = log10
            ' The sample power is half the reference at every point, with zero phase, so every
            ' absorbance value must equal the same expected number.
            h.OpenSpectrum("reference.txt", 40, Function(i) 2.0 + i, Function(i) 0.0)
            h.OpenSpectrum("sample.txt", 40, Function(i) (2.0 + i) / 2, Function(i) 0.0)
            ' Index 0 picks the first opened spectrum, Data(1), as reference; the result is read
            ' from the sample, Data(2).
            h.Form.ComboBox2.SelectedIndex = 0
            h.Form.ButtonAbs.PerformClick()
            Assert.All(Module1.Data(2).ABData.abs, Sub(a) Assert.Equal(expected, a, 5))
        End Using
    End Sub

    <Fact>
    Public Sub AnalysesRefuseAMissingReferenceAMismatchedResolutionAndAStartAbove0()
        Using h As New Harness
            h.OpenSpectrum("reference.txt", 40, Function(i) 1.0, Function(i) 0.0)
            h.OpenSpectrum("sample.txt", 40, Function(i) 0.5, Function(i) 0.0)
            ' The coarse file steps 0.1 and all other spectra 0.05; the shifted file steps 0.05
            ' but starts at 0.05 instead of 0.
            Dim coarse As String = Harness.TempFile("coarse.txt", "# coarse" & vbLf & String.Join(vbLf, Enumerable.Range(0, 40).Select(Function(i) Str(i * 0.1).Trim() & ",1,0")) & vbLf)
            Dim shifted As String = Harness.TempFile("shifted.txt", "# shifted" & vbLf & String.Join(vbLf, Enumerable.Range(1, 40).Select(Function(i) Str(i * 0.05).Trim() & ",1,0")) & vbLf)
            ' Both paths go in one call, so coarse becomes Data(3) (reference index 2) and shifted
            ' Data(4) (index 3).
            h.CallPrivate("OpenFT", New Object() {New String() {coarse, shifted}})
            ' Node 1 is the sample, so Data(2) is the entry that must stay empty after each
            ' refusal.
            h.SelectNode(1, "Single Beam")
            Dim refuse = Sub(reference As Integer, button As Button, message As String)
                             ' The list is taken before the click and read afterwards, so it holds
                             ' the messages shown during the click.
                             Dim said As List(Of String) = Harness.CloseMessageBox()
                             h.Form.ComboBox2.SelectedIndex = reference
                             h.Form.ComboBox4.SelectedIndex = reference
                             button.PerformClick()
                             Assert.Equal(message, said.Single())
                             Assert.Null(Module1.Data(2).ABData.abs)
                             Assert.Null(Module1.Data(2).NKData.n)
                         End Sub
            refuse(-1, h.Form.ButtonAbs, "Set reference")
            refuse(-1, h.Form.ButtonNK, "Set reference")
            refuse(2, h.Form.ButtonAbs, "Resolution Missmatch!")
            refuse(2, h.Form.ButtonNK, "Resolution Missmatch!")
            ' Only the n,k button is tried with the shifted start.
            refuse(3, h.Form.ButtonNK, "Frequency Range Error")
        End Using
    End Sub

    <Fact>
    Public Sub APointThatDoesNotSettleEndsTheCalculationWithParameterOverflow()
        Using h As New Harness
            ' A 0.1 mm wafer, n = 3.4 and k = 0.01, with one echo: at 0.05 THz the iteration swings
            ' and never settles.
            Dim v As Func(Of Integer, Double) = Function(i) 2 * Math.PI * i * 0.05 * 0.1 / 0.299792458
            ' Element 0 of the result is used as an amplitude and element 1 as a phase term in the
            ' wafer spectrum below.
            Dim t As Func(Of Integer, Double()) = Function(i) CType(h.CallPrivate("Refterm1", 3.4, 0.01, v(i), 1.0F), Double())
            h.OpenSpectrum("reference.txt", 40, Function(i) 1.0, Function(i) 0.0)
            ' Power |t|^2 exp(-2 k v) and phase (n - 1) v minus the echo term, with 2.4 = 3.4 - 1,
            ' built from the same n, k, thickness and echo count the form is given below.
            h.OpenSpectrum("wafer.txt", 40, Function(i) t(i)(0) ^ 2 * Math.Exp(-2 * 0.01 * v(i)), Function(i) 2.4 * v(i) - t(i)(1))
            h.Form.TextBox3.Text = "0.1"
            ' One echo, matching the 1.0F passed to Refterm1.
            h.Form.NumericUpDown5.Value = 1
            h.Form.ComboBox4.SelectedIndex = 0
            Dim said As List(Of String) = Harness.CloseMessageBox()
            h.Form.ButtonNK.PerformClick()
            Assert.Equal(New String() {"Parameter Overflow"}, said.ToArray())
            Assert.Null(Module1.Data(2).NKData.n)
        End Using
    End Sub

    <Fact>
    Public Sub ASampleEqualToItsReferenceHasN1AndK0()
        Using h As New Harness
            ' Sample and reference share power and phase, so the ratio is 1 and the phase
            ' difference 0 at every point.
            Dim power As Func(Of Integer, Double) = Function(i) 1 + Math.Sin(i)
            Dim phase As Func(Of Integer, Double) = Function(i) 0.3 * i
            h.OpenSpectrum("reference.txt", 40, power, phase)
            h.OpenSpectrum("sample.txt", 40, power, phase)
            h.Form.ComboBox4.SelectedIndex = 0
            h.Form.ButtonNK.PerformClick()
            Assert.All(Module1.Data(2).NKData.n, Sub(n) Assert.Equal(1.0, n, 9))
            Assert.All(Module1.Data(2).NKData.k, Sub(k) Assert.Equal(0.0, k, 9))
        End Using
    End Sub

End Class
