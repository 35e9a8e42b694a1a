Option Strict Off
Partial Public Class WaitDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts False and only Cancel_Button_Click sets it; nothing shown resets it, so a dialog
    ''' stays aborted once cancelled.
    ''' </summary>
    Private aborting As Boolean = False

    Public Property MainMsg() As String
        Set(ByVal value As String)
            Label1.Text = value
        End Set
        Get
            Return Label1.Text
        End Get
    End Property

    Public Property SubMsg() As String
        Set(ByVal value As String)
            Label2.Text = value
        End Set
        Get
            Return Label2.Text
        End Get
    End Property

    Public Property ProgressMsg() As String
        Set(ByVal value As String)
            Label3.Text = value
        End Set
        Get
            Return Label3.Text
        End Get
    End Property

    ''' <summary>
    ''' Passed straight to the bar, which lowers its Minimum when the new maximum is below it.
    ''' </summary>
    Public Property ProgressMax() As Integer
        Set(ByVal value As Integer)
            ProgressBar1.Maximum = value
        End Set
        Get
            Return ProgressBar1.Maximum
        End Get
    End Property

    Public Property ProgressMin() As Integer
        Set(ByVal value As Integer)
            ProgressBar1.Minimum = value
        End Set
        Get
            Return ProgressBar1.Minimum
        End Get
    End Property

    Public Property ProgressStep() As Integer
        Set(ByVal value As Integer)
            ProgressBar1.Step = value
        End Set
        Get
            Return ProgressBar1.Step
        End Get
    End Property

    ''' <summary>
    ''' The bar rejects a value outside ProgressMin to ProgressMax with an exception, so set the
    ''' range before the value.
    ''' </summary>
    Public Property ProgressValue() As Integer
        Set(ByVal value As Integer)
            ProgressBar1.Value = value
        End Set
        Get
            Return ProgressBar1.Value
        End Get
    End Property

    ''' <summary>
    ''' True once Cancel was pressed; the loading loops stop on it.
    ''' </summary>
    Public ReadOnly Property IsAborting() As Boolean
        Get
            Return aborting
        End Get
    End Property

    ''' <summary>
    ''' Adds ProgressStep to ProgressValue, stopping at ProgressMax: with step 1 and maximum 10, a
    ''' call at 10 leaves it at 10.
    ''' </summary>
    Public Sub PerformStep()
        ProgressBar1.PerformStep()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        aborting = True
        ' Under ShowDialog this closes the form and ShowDialog returns Abort; the flag stays
        ' readable afterwards through IsAborting.
        Me.DialogResult = System.Windows.Forms.DialogResult.Abort
    End Sub

End Class
