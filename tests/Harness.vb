Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the real main window and reaches its private procedures by name.
''' </summary>
Public Class Harness
    Implements IDisposable

    Public ReadOnly Form As New Form1

    Public Sub New()
        Form.Show()
        Application.DoEvents()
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

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class
