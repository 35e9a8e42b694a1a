' A settings dialog that copies My.Settings values into its controls when it loads, and writes the
' controls back to My.Settings only when OK is clicked. Cancel closes without writing anything, so
' every edit made in the dialog is dropped. The font, colour and folder buttons change only the
' sample labels, the colour buttons' BackColor and TextBox2, so those controls hold the pending
' values until OK reads them. Option Strict Off is what lets ColorButton_Click read and set
' BackColor on the untyped sender through late binding.
Option Strict Off
Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButton13 through RadioButton18 stand for File_timeunit values 0 through 5, in that
    ''' order, in both OK_Button_Click and Dialog2_Load. They are declared here in reverse order.
    ''' </summary>
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButton19, RadioButton20 and RadioButton21 stand for Print_Legend values 0, 1 and 2 in
    ''' both the save and load paths.
    ''' </summary>
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Copies each control back into its setting using the same control-to-setting pairing that
    ''' Dialog2_Load uses in reverse, so opening the dialog and clicking OK without edits writes
    ''' back the loaded values.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        My.Settings.File_LHeader = TextBox1.Text
        My.Settings.File_Ltime = NumericUpDown8.Value
        My.Settings.File_Lsig = NumericUpDown9.Value

        ' Only RadioButton1 and RadioButton3 are read here. Dialog2_Load sets RadioButton2 and
        ' RadioButton4 as their complements.
        My.Settings.MultiLoad_AVG = RadioButton1.Checked
        My.Settings.MultiLoad_APP = CheckBox1.Checked
        My.Settings.MultiLoad_APPH = RadioButton3.Checked
        ' The stored value is the inverse of the box: checked saves False. Load applies the same
        ' inversion, so a round trip keeps the value.
        My.Settings.MultiLoad_Diag = (CheckBox2.Checked = False)
        My.Settings.File_Lfreq = NumericUpDown11.Value
        My.Settings.File_Lpow = NumericUpDown10.Value
        My.Settings.File_Lphase = NumericUpDown12.Value


        ' If none of the six buttons is checked, File_timeunit keeps its earlier value. For
        ' example, a stored 7 matches no case in Load, so no button is checked, and OK leaves the
        ' 7 unchanged unless the user picks a unit.
        If RadioButton13.Checked Then My.Settings.File_timeunit = 0
        If RadioButton14.Checked Then My.Settings.File_timeunit = 1
        If RadioButton15.Checked Then My.Settings.File_timeunit = 2
        If RadioButton16.Checked Then My.Settings.File_timeunit = 3
        If RadioButton17.Checked Then My.Settings.File_timeunit = 4
        If RadioButton18.Checked Then My.Settings.File_timeunit = 5


        My.Settings.File_StartupPath = TextBox2.Text
        My.Settings.File_Comment = CheckBox3.Checked
        My.Settings.File_SHeader = TextBox28.Text

        My.Settings.Graph_Title0 = TextBox3.Text
        My.Settings.Graph_xl0 = TextBox4.Text
        My.Settings.Graph_yl0 = TextBox5.Text
        My.Settings.Graph_quick0 = CheckBox4.Checked
        My.Settings.Graph_Title1 = TextBox8.Text
        My.Settings.Graph_xl1 = TextBox7.Text
        My.Settings.Graph_yl1 = TextBox6.Text
        My.Settings.Graph_quick1 = CheckBox5.Checked
        My.Settings.Graph_Title2 = TextBox11.Text
        My.Settings.Graph_xl2 = TextBox10.Text
        My.Settings.Graph_yl2 = TextBox9.Text
        My.Settings.Graph_quick2 = CheckBox6.Checked
        My.Settings.Graph_Title3 = TextBox17.Text
        My.Settings.Graph_xl3 = TextBox16.Text
        My.Settings.Graph_yl3 = TextBox15.Text
        My.Settings.Graph_quick3 = CheckBox8.Checked
        My.Settings.Graph_Title4 = TextBox20.Text
        My.Settings.Graph_xl4 = TextBox19.Text
        My.Settings.Graph_yl4 = TextBox18.Text
        My.Settings.Graph_quick4 = CheckBox9.Checked


        My.Settings.Graph_Title5 = TextBox23.Text
        My.Settings.Graph_xl5 = TextBox22.Text
        My.Settings.Graph_yl5 = TextBox21.Text
        My.Settings.Graph_quick5 = CheckBox11.Checked

        ' The fonts come from the sample labels that FontButton_Click edits, not from a dialog
        ' result. A label whose font was never changed saves the font it was loaded with.
        My.Settings.Graph_TFont = Label33.Font
        My.Settings.Graph_XFont = Label34.Font
        My.Settings.Graph_YFont = Label35.Font
        My.Settings.Graph_LFont = Label32.Font

        My.Settings.Graph_ChangeColor = CheckBox10.Checked

        ' Colours are read from the buttons' BackColor, which ColorButton_Click updates in place.
        My.Settings.Color0 = Button2.BackColor
        My.Settings.Color1 = Button3.BackColor
        My.Settings.Color2 = Button4.BackColor
        My.Settings.Color3 = Button5.BackColor
        My.Settings.Color4 = Button6.BackColor
        My.Settings.Color5 = Button7.BackColor
        My.Settings.Color6 = Button8.BackColor
        My.Settings.Color7 = Button9.BackColor

        My.Settings.Graph_margin = NumericUpDown1.Value
        My.Settings.Graph_offset = NumericUpDown6.Value


        My.Settings.FT_InputL = NumericUpDown5.Value
        My.Settings.FT_InputH = NumericUpDown4.Value
        My.Settings.FT_OutputL = NumericUpDown2.Value
        My.Settings.FT_OutputH = NumericUpDown3.Value
        My.Settings.FT_InputALL = CheckBox14.Checked
        My.Settings.FT_InputDisp = CheckBox12.Checked
        My.Settings.FT_OutputALL = CheckBox13.Checked
        ' SelectedIndex is stored as-is and is -1 when no item is selected. Load feeds it straight
        ' back into SelectedIndex.
        My.Settings.FT_ZF = ComboBox1.SelectedIndex
        My.Settings.FT_Apd = ComboBox3.SelectedIndex
        ' As with the other paired options, only one radio button of each pair is stored. Load
        ' derives its partner as the negation.
        My.Settings.FT_rad = RadioButton9.Checked
        My.Settings.Abs_Log10 = RadioButton8.Checked

        My.Settings.Abs_Abs = RadioButton12.Checked

        If RadioButton19.Checked Then My.Settings.Print_Legend = 0
        If RadioButton20.Checked Then My.Settings.Print_Legend = 1
        If RadioButton21.Checked Then My.Settings.Print_Legend = 2

        My.Settings.Print_Date = CheckBox15.Checked

        ' The nk values are saved as raw text with no parsing or validation here.
        My.Settings.nk_initn = TextBox26.Text
        My.Settings.nk_initk = TextBox25.Text
        My.Settings.nk_thickness = TextBox24.Text
        My.Settings.nk_syuusoku = TextBox27.Text
        My.Settings.nk_reflect = NumericUpDown7.Value


        ' DialogResult is set before Close so a caller of ShowDialog can tell OK from Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes nothing to My.Settings. Fonts, colours and the path chosen in this session are
    ''' discarded together with the other control edits.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills every control from My.Settings. The label fonts and button colours set here become the
    ''' starting point for the font and colour dialogs.
    ''' </summary>
    Private Sub Dialog2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBox1.Text = My.Settings.File_LHeader

        TextBox2.Text = My.Settings.File_StartupPath

        TextBox3.Text = My.Settings.Graph_Title0
        TextBox4.Text = My.Settings.Graph_xl0
        TextBox5.Text = My.Settings.Graph_yl0

        TextBox6.Text = My.Settings.Graph_yl1
        TextBox7.Text = My.Settings.Graph_xl1
        TextBox8.Text = My.Settings.Graph_Title1

        TextBox9.Text = My.Settings.Graph_yl2
        TextBox10.Text = My.Settings.Graph_xl2
        TextBox11.Text = My.Settings.Graph_Title2

        TextBox15.Text = My.Settings.Graph_yl3
        TextBox16.Text = My.Settings.Graph_xl3
        TextBox17.Text = My.Settings.Graph_Title3

        TextBox18.Text = My.Settings.Graph_yl4
        TextBox19.Text = My.Settings.Graph_xl4
        TextBox20.Text = My.Settings.Graph_Title4

        TextBox21.Text = My.Settings.Graph_yl5
        TextBox22.Text = My.Settings.Graph_xl5
        TextBox23.Text = My.Settings.Graph_Title5


        TextBox24.Text = My.Settings.nk_thickness
        TextBox25.Text = My.Settings.nk_initk
        TextBox26.Text = My.Settings.nk_initn
        TextBox27.Text = My.Settings.nk_syuusoku
        TextBox28.Text = My.Settings.File_SHeader


        ' Each pair is set explicitly on both buttons so exactly one reflects the stored Boolean.
        ' For example, False leaves RadioButton1 unchecked and RadioButton2 checked.
        RadioButton1.Checked = My.Settings.MultiLoad_AVG
        RadioButton2.Checked = (My.Settings.MultiLoad_AVG = False)

        RadioButton3.Checked = My.Settings.MultiLoad_APPH
        RadioButton4.Checked = (My.Settings.MultiLoad_APPH = False)

        RadioButton7.Checked = (My.Settings.Abs_Log10 = False)
        RadioButton8.Checked = My.Settings.Abs_Log10

        RadioButton9.Checked = My.Settings.FT_rad
        RadioButton10.Checked = (My.Settings.FT_rad = False)

        CheckBox1.Checked = My.Settings.MultiLoad_APP
        ' Inverted to match how OK_Button_Click stores MultiLoad_Diag.
        CheckBox2.Checked = (My.Settings.MultiLoad_Diag = False)

        CheckBox3.Checked = My.Settings.File_Comment
        CheckBox4.Checked = My.Settings.Graph_quick0
        CheckBox5.Checked = My.Settings.Graph_quick1
        CheckBox6.Checked = My.Settings.Graph_quick2
        CheckBox8.Checked = My.Settings.Graph_quick3
        CheckBox9.Checked = My.Settings.Graph_quick4
        CheckBox10.Checked = My.Settings.Graph_ChangeColor

        CheckBox11.Checked = My.Settings.Graph_quick5


        CheckBox12.Checked = My.Settings.FT_InputDisp
        CheckBox13.Checked = My.Settings.FT_OutputALL
        CheckBox14.Checked = My.Settings.FT_InputALL

        ' The NumericUpDown Value setter throws if the stored value lies outside that control's
        ' Minimum to Maximum range. Each setting must therefore fit the range set for its control.
        NumericUpDown1.Value = My.Settings.Graph_margin
        NumericUpDown2.Value = My.Settings.FT_OutputL
        NumericUpDown3.Value = My.Settings.FT_OutputH
        NumericUpDown4.Value = My.Settings.FT_InputH
        NumericUpDown5.Value = My.Settings.FT_InputL
        NumericUpDown6.Value = My.Settings.Graph_offset
        NumericUpDown7.Value = My.Settings.nk_reflect
        NumericUpDown8.Value = My.Settings.File_Ltime
        NumericUpDown9.Value = My.Settings.File_Lsig

        NumericUpDown10.Value = My.Settings.File_Lpow
        NumericUpDown11.Value = My.Settings.File_Lfreq
        NumericUpDown12.Value = My.Settings.File_Lphase

        ' The stored index must be -1 or within the combo's item count, or the SelectedIndex
        ' setter throws.
        ComboBox1.SelectedIndex = My.Settings.FT_ZF
        ComboBox3.SelectedIndex = My.Settings.FT_Apd

        Button2.BackColor = My.Settings.Color0
        Button3.BackColor = My.Settings.Color1
        Button4.BackColor = My.Settings.Color2
        Button5.BackColor = My.Settings.Color3
        Button6.BackColor = My.Settings.Color4
        Button7.BackColor = My.Settings.Color5
        Button8.BackColor = My.Settings.Color6
        Button9.BackColor = My.Settings.Color7

        RadioButton11.Checked = (My.Settings.Abs_Abs = False)
        RadioButton12.Checked = (My.Settings.Abs_Abs)

        Label33.Font = My.Settings.Graph_TFont
        Label34.Font = My.Settings.Graph_XFont
        Label35.Font = My.Settings.Graph_YFont
        Label32.Font = My.Settings.Graph_LFont

        ' A value outside 0 to 5 matches no case, so the radio buttons keep whatever state the
        ' form gave them.
        Select Case My.Settings.File_timeunit
            Case 0
                RadioButton13.Checked = True
            Case 1
                RadioButton14.Checked = True
            Case 2
                RadioButton15.Checked = True
            Case 3
                RadioButton16.Checked = True
            Case 4
                RadioButton17.Checked = True
            Case 5
                RadioButton18.Checked = True
        End Select

        ' As with the time unit, a stored value other than 0, 1 or 2 checks none of the three
        ' buttons.
        Select Case My.Settings.Print_Legend
            Case 0
                RadioButton19.Checked = True
            Case 1
                RadioButton20.Checked = True
            Case 2
                RadioButton21.Checked = True
        End Select

        CheckBox15.Checked = My.Settings.Print_Date
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The folder browser opens at the current text of TextBox2. TextBox2 changes only on OK,
        ' and the dialog is disposed after it returns either way.
        Dim FBD As New FolderBrowserDialog
        FBD.Description = "Default Path"
        FBD.SelectedPath = TextBox2.Text
        If FBD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox2.Text = FBD.SelectedPath
        End If
        FBD.Dispose()
    End Sub


    ''' <summary>
    ''' Each font button opens a FontDialog on its sample label's font; OK gives the label the
    ''' chosen font, which OK_Button_Click stores.
    ''' </summary>
    Private Sub FontButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click, Button11.Click, Button12.Click, Button13.Click
        ' Label33 is the default and serves Button10. The other three buttons pick Label34,
        ' Label35 and Label32, which OK_Button_Click saves as the X, Y and L fonts.
        Dim sample As Label = Label33
        If sender Is Button11 Then sample = Label34
        If sender Is Button12 Then sample = Label35
        If sender Is Button13 Then sample = Label32
        Dim FD As New FontDialog
        ' Starting the dialog from the label's current font means OK with no change keeps that
        ' font.
        FD.Font = sample.Font
        If FD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sample.Font = FD.Font
        End If
        FD.Dispose()
    End Sub

    ''' <summary>
    ''' Each colour button opens a ColorDialog on its BackColor and takes the chosen colour.
    ''' </summary>
    Private Sub ColorButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Dim CD As New ColorDialog
        ' sender is typed Object, so this is late-bound. It works because every event wired to
        ' this handler comes from a Button, which has BackColor.
        CD.Color = sender.BackColor
        If CD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.BackColor = CD.Color
        End If
        CD.Dispose()
    End Sub

End Class
