Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the real main window, reaches its private procedures by name and answers the modal
''' boxes that a path opens.
''' </summary>
Public Class Harness
    Implements IDisposable

    Public ReadOnly Form As New Form1

    Public Sub New()
        ' Mono's file boxes remember their last folder across runs; one that no longer resolves
        ' (a path with the program's trailing backslash, read without MONO_IOMAP) opens a warning.
        File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".mono", "mwf_config"))
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs answer, once, on the next visible form that the test matches; a modal box blocks the
    ''' caller until answer closes it.
    ''' </summary>
    Public Shared Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim shown = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso match(f))
                                   If shown IsNot Nothing Then
                                       timer.Dispose()
                                       answer(shown)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Closes the next message box; the returned list receives its text.
    ''' </summary>
    Public Shared Function CloseMessageBox() As List(Of String)
        Dim texts As New List(Of String)
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                      f.Close()
                  End Sub)
        Return texts
    End Function

    ''' <summary>
    ''' Answers the next open or save file box with the given path, as a user types it.
    ''' </summary>
    Public Shared Sub ChooseFile(ByVal file As String)
        WhenShown(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Controls.OfType(Of ComboBox)().Any(),
                  Sub(f)
                      f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                      f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
                  End Sub)
    End Sub

    ''' <summary>
    ''' Presses OK (or Cancel) on the next form of type T.
    ''' </summary>
    Public Shared Sub Answer(Of T As Form)(ByVal ok As Boolean)
        WhenShown(Function(f) TypeOf f Is T,
                  Sub(f)
                      f.Controls.OfType(Of Button)().First(Function(b) b.Text = If(ok, "OK", "Cancel")).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>
    ''' The saved files write 15 significant digits; values read back agree to that.
    ''' </summary>
    Public Shared Sub AssertClose(ByVal expected() As Double, ByVal actual() As Double)
        Assert.Equal(expected.Length, actual.Length)
        For i As Integer = 0 To expected.Length - 1
            Assert.True(Math.Abs(expected(i) - actual(i)) <= 0.000000000001 * Math.Max(1, Math.Abs(expected(i))), expected(i) & " <> " & actual(i))
        Next
    End Sub

    ''' <summary>
    ''' Presses the left button on graph g at (x1, y1) and releases it at (x2, y2), in data units.
    ''' </summary>
    Public Sub Drag(ByVal g As Plot, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        CallPrivate("GMouseDown", g, New MouseEventArgs(MouseButtons.Left, 1, g.XW2P(x1), g.YW2P(y1), 0))
        CallPrivate("GMouseUp", g, New MouseEventArgs(MouseButtons.Left, 1, g.XW2P(x2), g.YW2P(y2), 0))
    End Sub

    Public Function CallPrivate(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(Form, args)
    End Function

    Public Function Field(ByVal name As String) As Object
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    Public Shared Function TempFile(ByVal name As String, ByVal text As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "thz-tests")
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, name)
        System.IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>
    ''' A path in the tests' folder where no file stands yet, for the program to write.
    ''' </summary>
    Public Shared Function FreshPath(ByVal name As String) As String
        Dim file As String = TempFile(name, "")
        System.IO.File.Delete(file)
        Return file
    End Function

    ''' <summary>
    ''' A time-domain file of n samples, dt 0.1 ps, with one sharp peak at sample peak.
    ''' </summary>
    Public Shared Function PulseFile(ByVal name As String, ByVal n As Integer, ByVal peak As Integer) As String
        Dim text As New System.Text.StringBuilder("# pulse" & vbLf)
        For i As Integer = 0 To n - 1
            text.Append((i * 0.1).ToString(Globalization.CultureInfo.InvariantCulture) & "," & (Math.Exp(-((i - peak) / 2.0) ^ 2) - 0.5 * Math.Exp(-((i - peak - 4) / 2.0) ^ 2)).ToString("R", Globalization.CultureInfo.InvariantCulture) & vbLf)
        Next
        Return TempFile(name, text.ToString())
    End Function

    ''' <summary>
    ''' Opens a pulse file and selects its time-domain node, as a user does before FT.
    ''' </summary>
    Public Sub OpenPulse(ByVal name As String, ByVal n As Integer, ByVal peak As Integer)
        CallPrivate("OpenTDD", New Object() {New String() {PulseFile(name, n, peak)}})
    End Sub

    ''' <summary>
    ''' A spectrum file: frequency, power and phase columns, n rows from 0 in steps of 0.05 THz.
    ''' </summary>
    Public Shared Function SpectrumFile(ByVal name As String, ByVal n As Integer, ByVal power As Func(Of Integer, Double), ByVal phase As Func(Of Integer, Double)) As String
        Dim text As New System.Text.StringBuilder("# spectrum" & vbLf)
        For i As Integer = 0 To n - 1
            text.Append(Str(i * 0.05).Trim() & "," & Str(power(i)).Trim() & "," & Str(phase(i)).Trim() & vbLf)
        Next
        Return TempFile(name, text.ToString())
    End Function

    Public Sub OpenSpectrum(ByVal name As String, ByVal n As Integer, ByVal power As Func(Of Integer, Double), ByVal phase As Func(Of Integer, Double))
        CallPrivate("OpenFT", New Object() {New String() {SpectrumFile(name, n, power, phase)}})
    End Sub

    ''' <summary>
    ''' Selects the curve node text under measurement node index, as a click in the tree does.
    ''' </summary>
    Public Sub SelectNode(ByVal index As Integer, ByVal text As String)
        Form.TreeView1.SelectedNode = Form.TreeView1.Nodes(index).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        WindowsApplication1.My.MySettings.Default.Reload()
    End Sub
End Class
