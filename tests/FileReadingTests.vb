''' <summary>
''' Reading time-domain and FT files, and loading several time-domain files at once.
''' </summary>
Public Class FileReadingTests

    Private Shared ReadOnly Settings As WindowsApplication1.My.MySettings = WindowsApplication1.My.MySettings.Default

    Private Shared Function Rows(ByVal count As Integer, ByVal row As Func(Of Integer, String)) As String
        ' Two "#" lines that must end up in the header, then the rows, each ended by vbLf.
        Return "# first comment" & vbLf & "# second comment" & vbLf & String.Join(vbLf, Enumerable.Range(0, count).Select(row)) & vbLf
    End Function

    Private Shared Sub OpenTDD(ByVal h As Harness, ByVal ParamArray files() As String)
        ' The ParamArray goes inside the argument array as one string array, matching OpenTDD's
        ' single parameter.
        h.CallPrivate("OpenTDD", New Object() {files})
    End Sub

    <Theory>
    <InlineData(",")>
    <InlineData(vbTab)>
    <InlineData(" ")>
    Public Sub ColumnsSplitOnCommaTabOrSpaceAndCommentsFormTheHeader(ByVal separator As String)
        ' Time i * 0.5 and value i^2: intensity(7) = 49, res = 0.5 and tMax = 39 * 0.5 = 19.5.
        Dim file As String = Harness.TempFile("columns.txt", Rows(40, Function(i) Str(i * 0.5).Trim() & separator & Str(i * i).Trim()))
        Using h As New Harness
            OpenTDD(h, file)
            Dim td As TDD = Module1.Data(1).TDData
            Assert.Equal(40, td.intensity.Length)
            Assert.Equal(49.0, td.intensity(7))
            Assert.Equal(0.5, td.res, 9)
            Assert.Equal(19.5, td.tMax, 9)
            ' The header keeps the text after "#", leading space included, with lines joined by
            ' Environment.NewLine.
            Assert.Contains(" first comment" & Environment.NewLine & " second comment", td.header)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnAndTimeUnitSettingsPickAndScaleTheColumns()
        ' Columns are i^2, a constant 9 and i * 100. File_Lsig = 1 picks the first as signal and
        ' File_Ltime = 3 the third as time.
        Dim file As String = Harness.TempFile("units.txt", Rows(40, Function(i) Str(i * i).Trim() & ",9," & Str(i * 100).Trim()))
        Using h As New Harness
            Settings.File_Lsig = 1
            Settings.File_Ltime = 3
            Settings.File_timeunit = 1
            OpenTDD(h, file)
            Assert.Equal(49.0, Module1.Data(1).TDData.intensity(7))
            ' Under time unit 1 a step of 100 becomes 0.1.
            Assert.Equal(0.1, Module1.Data(1).TDData.res, 9)
            Settings.File_timeunit = 3
            OpenTDD(h, file)
            ' Time unit 3 multiplies that 0.1 by 4 / 0.299792458.
            Assert.Equal(0.1 * 4 / 0.299792458, Module1.Data(2).TDData.res, 9)
        End Using
    End Sub

    <Fact>
    Public Sub ShortFilesLinesWithoutSeparatorMissingFilesAndPowerAtZeroAddNoCurve()
        ' Each case is a path, whether it is read as time-domain (True) or FT, and how the message
        ' must start. Ten rows are too few, a missing file gives the same size message, and the FT
        ' file has power 0 at i = 5.
        Dim cases = New List(Of Tuple(Of String, Boolean, String)) From {
            Tuple.Create(Harness.TempFile("short.txt", Rows(10, Function(i) i & "," & i)), True, "File size error"),
            Tuple.Create(Harness.TempFile("noseparator.txt", Rows(40, Function(i) CStr(i))), True, "File Type Error"),
            Tuple.Create(Path.Combine(Path.GetTempPath(), "thz-tests", "missing.txt"), True, "File size error"),
            Tuple.Create(Harness.SpectrumFile("zero.txt", 40, Function(i) If(i = 5, 0.0, 1.0), Function(i) 0.0), False, "SBS data has value <=0")}
        Using h As New Harness
            For Each c In cases
                Dim said As List(Of String) = Harness.CloseMessageBox()
                h.CallPrivate(If(c.Item2, "OpenTDD", "OpenFT"), New Object() {New String() {c.Item1}})
                Assert.StartsWith(c.Item3, said.Single())
                ' Nothing was added: Data keeps only index 0 and the tree has no nodes.
                Assert.Equal(0, Module1.Data.GetUpperBound(0))
                Assert.Equal(0, h.Form.TreeView1.Nodes.Count)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SeveralFilesAreAveragedAfterTheDialogAndCancelLoadsNothing()
        Dim a As String = Harness.PulseFile("a.txt", 40, 10)
        Dim b As String = Harness.PulseFile("b.txt", 40, 25)
        Using h As New Harness
            ' Dialog1 answered no cancels the load; answered yes, the two files are averaged into
            ' one curve.
            Harness.Answer(Of Dialog1)(False)
            OpenTDD(h, a, b)
            Assert.Equal(0, Module1.Data.GetUpperBound(0))
            Harness.Answer(Of Dialog1)(True)
            OpenTDD(h, a, b)
            Dim avg As Double() = Module1.Data(1).TDData.intensity
            ' Without alignment each pulse keeps its place at half height.
            Assert.Equal(0.5, avg(10), 2)
            Assert.Equal(0.5, avg(25), 2)
            Assert.Equal(New Integer() {0, 1}, Module1.Plotorder(0))
        End Using
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub AlignedAveragingMovesEachPeakOntoTheFirst(ByVal byMaximum As Boolean)
        Dim a As String = Harness.PulseFile("a.txt", 40, 14)
        Dim early As String = Harness.PulseFile("early.txt", 40, 10)
        Dim late As String = Harness.PulseFile("late.txt", 40, 18)
        Using h As New Harness
            ' Diag False loads without the dialog; APP aligns the pulses, and APPH chooses between
            ' the two alignment modes the theory covers.
            Settings.MultiLoad_Diag = False
            Settings.MultiLoad_APP = True
            Settings.MultiLoad_APPH = byMaximum
            OpenTDD(h, a, early, late)
            Dim avg As Double() = Module1.Data(1).TDData.intensity
            ' a's own values, with its first line skipped, against which the aligned average is
            ' checked.
            Dim alone As Double() = File.ReadAllLines(a).Skip(1).Select(Function(l) CDbl(l.Split(","c)(1))).ToArray()
            ' Samples 10 to 22 cover the peaks once the pulses at 10 and 18 are moved onto 14.
            For i As Integer = 10 To 22
                Assert.Equal(alone(i), avg(i), 6)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AFileOfAnotherLengthIsLeftOutOfTheAverage()
        Dim a As String = Harness.PulseFile("a.txt", 40, 10)
        Dim other As String = Harness.PulseFile("other.txt", 50, 10)
        Using h As New Harness
            Settings.MultiLoad_Diag = False
            Dim said As List(Of String) = Harness.CloseMessageBox()
            ' The 50-row file is left out, and the average of a with itself must equal a exactly.
            OpenTDD(h, a, other, a)
            Assert.Contains("missmatch", said.Single())
            Assert.Equal(File.ReadAllLines(a).Skip(1).Select(Function(l) CDbl(l.Split(","c)(1))).ToArray(), Module1.Data(1).TDData.intensity)
        End Using
    End Sub

    <Fact>
    Public Sub LoadAllFilesAddsEachAsItsOwnCurve()
        Using h As New Harness
            Settings.MultiLoad_Diag = False
            ' With averaging off, each file is its own curve: three nodes in order, Plotorder(0)
            ' {0, 1, 2, 3}, and the form enabled again.
            Settings.MultiLoad_AVG = False
            OpenTDD(h, Harness.PulseFile("one.txt", 40, 10), Harness.PulseFile("two.txt", 40, 20), Harness.PulseFile("three.txt", 40, 30))
            Assert.Equal(New String() {"one", "two", "three"}, h.Form.TreeView1.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
            Assert.Equal(New Integer() {0, 1, 2, 3}, Module1.Plotorder(0))
            Assert.True(h.Form.Enabled)
        End Using
    End Sub

End Class
