Option Strict Off
Partial Public Class Dialog4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The window caption.
    ''' </summary>
    Public Property Title() As String
        Set(ByVal value As String)
            ' Writes straight to the form's Text, so Title and the caption are one value and the
            ' getter reads that same value back.
            Text = value
        End Set
        Get
            Return Text
        End Get
    End Property

    ''' <summary>
    ''' The question shown above the buttons.
    ''' </summary>
    Public Property Dialog() As String
        Set(ByVal value As String)
            ' The label itself holds the question, so reading Dialog returns whatever Label1
            ' shows.
            Label1.Text = value
        End Set
        Get
            Return Label1.Text
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before Close, so ShowDialog returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel is returned the same way, so a caller can tell the two buttons apart.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
