''' <summary>
''' Group box showing a spectrum's name, resolution and point count as label pairs.
''' </summary>
Public Class infoBox
    Inherits GroupBox
    ''' <summary>
    ''' The first three labels hold fixed captions and the last three the values. Captions sit at x
    ''' 15 and values at x 80, on rows 16 pixels apart (18, 34, 50), all 60 wide and right-aligned.
    ''' </summary>
    Public label1 As Label
    Public label2 As Label
    Public label3 As Label
    Public labelName As Label
    Public labelRes As Label
    Public labelPts As Label

    ''' <summary>
    ''' Backing value for NodeName. labelName shows it unchanged.
    ''' </summary>
    Private NName As String

    ''' <summary>
    ''' Backing value for pts. The getter returns this integer, not the label text, so 0 reads back
    ''' as 0 even though the label shows nothing.
    ''' </summary>
    Private p As Integer

    ''' <summary>
    ''' Backing value for res, kept unrounded. Only the label is cut to four decimals, so the getter
    ''' can return 0.123456 while "0.1235" is shown.
    ''' </summary>
    Private r As Double

    ''' <summary>
    ''' At x 220 the box starts just past an axisbox placed at x 5 with width 210 (ending at 215),
    ''' and both are 76 high, so the two line up side by side.
    ''' </summary>
    Public Sub New()
        SuspendLayout()

        Text = "Info."
        Location = New Point(220, 0)
        Width = 152
        Height = 76

        label1 = New Label()
        With label1
            .Location = New Point(15, 18)
            .Width = 60
            .Height = 14
            .Text = "Name"
            .TextAlign = ContentAlignment.MiddleRight
        End With
        Controls.Add(label1)

        label2 = New Label()
        With label2
            .Location = New Point(15, 34)
            .Width = 60
            .Height = 14
            .Text = "Resolution"
            .TextAlign = ContentAlignment.MiddleRight
        End With
        Controls.Add(label2)

        label3 = New Label()
        With label3
            .Location = New Point(15, 50)
            .Width = 60
            .Height = 14
            .Text = "Points"
            .TextAlign = ContentAlignment.MiddleRight
        End With
        Controls.Add(label3)

        labelName = New Label()
        With labelName
            .Location = New Point(80, 18)
            .Width = 60
            .Height = 14
            .Text = ""
            .TextAlign = ContentAlignment.MiddleRight
        End With
        Controls.Add(labelName)

        labelRes = New Label()
        With labelRes
            .Location = New Point(80, 34)
            .Width = 60
            .Height = 14
            .Text = ""
            .TextAlign = ContentAlignment.MiddleRight
        End With
        Controls.Add(labelRes)

        labelPts = New Label()
        With labelPts
            .Location = New Point(80, 50)
            .Width = 60
            .Height = 14
            .Text = ""
            .TextAlign = ContentAlignment.MiddleRight
        End With
        Controls.Add(labelPts)

        ' False skips an immediate layout pass. The fixed positions need none.
        ResumeLayout(False)
    End Sub

    Public Property NodeName() As String
        Set(ByVal value As String)
            NName = value
            labelName.Text = NName
        End Set
        Get
            Return NName
        End Get
    End Property

    ''' <summary>
    ''' The setter stores the count first and then formats it, so the label always follows the
    ''' stored value; a count with more digits than the eight '#' still shows in full, for example
    ''' 123456789.
    ''' </summary>
    Public Property pts() As Integer
        Set(ByVal value As Integer)
            p = value
            ' All-'#' pattern: 0 displays as an empty label, not "0".
            labelPts.Text = Format(p, "########")
        End Set
        Get
            Return p
        End Get
    End Property

    Public Property res() As Double
        Set(ByVal value As Double)
            r = value
            ' Rounds to at most four decimals, with at least one integer digit. For example,
            ' 0.123456 gives "0.1235".
            labelRes.Text = Format(r, "###0.####")
        End Set
        Get
            Return r
        End Get
    End Property
End Class
