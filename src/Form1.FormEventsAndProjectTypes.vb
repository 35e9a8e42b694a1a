Option Strict Off

Imports System

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by CheckBox1 and CheckBox3 so that at most one of them stays checked. Either one
    ''' being checked disables NumericUpDown1 and NumericUpDown4.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox3.CheckedChanged
        If CheckBox1.Checked = True And CheckBox3.Checked = True Then
            ' Each assignment here raises CheckedChanged again and re-enters this handler. After
            ' the last step the sender is checked and both inputs are disabled.
            CheckBox1.Checked = False
            CheckBox3.Checked = False
            ' This is a late-bound call on Object, so it relies on Option Strict Off. Both senders
            ' are CheckBoxes.
            sender.Checked = True
        ElseIf CheckBox1.Checked = True Or CheckBox3.Checked = True Then
            NumericUpDown1.Enabled = False
            NumericUpDown4.Enabled = False
        Else
            NumericUpDown1.Enabled = True
            NumericUpDown4.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' CheckBox2 alone controls NumericUpDown2 and NumericUpDown3.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            NumericUpDown2.Enabled = False
            NumericUpDown3.Enabled = False
        Else
            NumericUpDown2.Enabled = True
            NumericUpDown3.Enabled = True
        End If
    End Sub


    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' The base call raises Load first, so these positions override anything set in Load
        ' handlers.
        MyBase.OnLoad(e)
        'Menu設置
        MenuStrip1.Location = New Point(0, 0)
        ' ToolStripCalc at x=203 shares the y=24 row with ToolStripFile, just below the menu.
        ToolStripFile.Location = New Point(3, 24)
        ToolStripGraph.Location = New Point(0, 3)
        ToolStripCalc.Location = New Point(203, 24)
        ' Mono sizes a tool strip panel for one row only; the second row needs room of its own.
        ToolStripContainer1.TopToolStripPanel.MinimumSize = New Size(0, ToolStripFile.Bottom)
    End Sub

    ''' <summary>
    ''' Every field type must stay serializable for binary serialization to succeed. Spectrum and
    ''' its nested structures carry the attribute.
    ''' </summary>
    <Serializable()> Private Structure Proj
        Public Data() As Spectrum
        Public Plotorder()() As Int32
        Public AXLog(,)() As Double
    End Structure

    ''' <summary>
    ''' Lets a project file name only Proj, the structures it holds and arrays of them or of plain
    ''' numbers; a file that names any other type is refused before anything of that type is made.
    ''' </summary>
    Private Class ProjBinder
        Inherits System.Runtime.Serialization.SerializationBinder
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            ' An array comes by its own name, such as Module1+Spectrum[] or System.Double[,][].
            Dim element As String = typeName.Split("["c)(0)
            For Each t As Type In New Type() {GetType(Proj), GetType(Spectrum), GetType(TDD), GetType(FT), GetType(Abs), GetType(nk), GetType(Double), GetType(Integer)}
                If element = t.FullName Then Return t.Assembly.GetType(typeName, True)
            Next
            Throw New System.Runtime.Serialization.SerializationException("Not a project type: " & typeName)
        End Function
    End Class


    Protected Overrides Sub OnClosed(ByVal e As EventArgs)
        MyBase.OnClosed(e)

        ' Writes the current tool strip layout to user settings for this form.
        ToolStripManager.SaveSettings(Me)

    End Sub

    Private Sub ToolStripAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAbout.Click
        ' Without Manual, the Left and Top values below are ignored when the dialog opens.
        AboutBox1.StartPosition = FormStartPosition.Manual
        ' Centres the box over this form. For Left=100, Width=800 and an about width of 400, this
        ' gives 100+(800-400)\2=300.
        AboutBox1.Left = Left + (Width - AboutBox1.Width) \ 2
        AboutBox1.Top = Top + (Height - AboutBox1.Height) \ 2
        ' The owner keeps the dialog above this form.
        AboutBox1.Owner = Me
        AboutBox1.ShowDialog()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

End Class
