Option Strict Off
Partial Public Class Dialog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the stored multi-file choices, the same ones as the Multi File group of Dialog2.
    ''' </summary>
    Private Sub Dialog1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        RadioButton1.Checked = My.Settings.MultiLoad_AVG
        RadioButton2.Checked = (My.Settings.MultiLoad_AVG = False)
        CheckBox1.Checked = My.Settings.MultiLoad_APP
        RadioButton3.Checked = My.Settings.MultiLoad_APPH
        RadioButton4.Checked = (My.Settings.MultiLoad_APPH = False)
        CheckBox2.Checked = (My.Settings.MultiLoad_Diag = False)
    End Sub

    ''' <summary>
    ''' Stores the choices, as Dialog2 does, then closes with OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.MultiLoad_AVG = RadioButton1.Checked
        My.Settings.MultiLoad_APP = CheckBox1.Checked
        My.Settings.MultiLoad_APPH = RadioButton3.Checked
        My.Settings.MultiLoad_Diag = (CheckBox2.Checked = False)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
