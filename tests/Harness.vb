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

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        WindowsApplication1.My.MySettings.Default.Reload()
    End Sub
End Class
