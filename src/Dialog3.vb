Option Strict Off
Partial Public Class Dialog3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Data index whose header is shown.
    ''' </summary>
    Public DataNo As Integer

    ''' <summary>
    ''' Which header of Data(DataNo): 0 TDData, 1 FTData, 2 ABData, 3 NKData.
    ''' </summary>
    Public DataSrc As Integer

    Public Property Header() As String
        Set(ByVal value As String)
            TextBox1.Text = value
        End Set
        Get
            Return TextBox1.Text
        End Get
    End Property

    ''' <summary>
    ''' Writes the edited text back to the header that DataSrc picks, then closes with OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Select Case DataSrc
            Case 0
                Data(DataNo).TDData.header = Header
            Case 1
                Data(DataNo).FTData.header = Header
            Case 2
                Data(DataNo).ABData.header = Header
            Case 3
                Data(DataNo).NKData.header = Header
        End Select
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
