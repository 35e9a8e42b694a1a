Option Strict Off

Imports System

''' <summary>
''' Group box with the graph limits X min, X max, Y min and Y max as labelled text boxes. Enter in
''' a box that holds a number stores it and raises ValueInput; any other text is put back.
''' </summary>
Public Class axisbox
    Inherits GroupBox

    Public Event ValueInput()

    Private box(3) As TextBox

    Private v(3) As Double

    Public Sub New()
        SuspendLayout()

        Text = "Axis"
        Location = New Point(5, 0)
        Width = 210
        Height = 76

        Dim names() As String = {"X min", "X max", "Y min", "Y max"}
        For i As Integer = 0 To 3
            Dim label As New Label()
            With label
                .Location = New Point(5 + 102 * (i Mod 2), 21 + 28 * (i \ 2))
                .Width = 38
                .Height = 14
                .Text = names(i)
                .TextAlign = ContentAlignment.MiddleRight
            End With
            Controls.Add(label)

            box(i) = New TextBox()
            With box(i)
                .Location = New Point(45 + 102 * (i Mod 2), 18 + 28 * (i \ 2))
                .Width = 58
                .Tag = i
                .Text = "0"
            End With
            AddHandler box(i).KeyPress, AddressOf BoxKeyPress
            Controls.Add(box(i))
        Next

        ResumeLayout(False)
    End Sub

    ' Enter is taken as KeyPress: the main window previews every KeyDown and marks it handled.
    Private Sub BoxKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar <> ControlChars.Cr Then Exit Sub
        e.Handled = True
        Dim i As Integer = sender.Tag
        If IsNumeric(box(i).Text) Then
            SetValue(i, CDbl(box(i).Text))
            RaiseEvent ValueInput()
        Else
            SetValue(i, v(i))
        End If
    End Sub

    Private Sub SetValue(ByVal i As Integer, ByVal value As Double)
        v(i) = value
        box(i).Text = value.ToString("G6")
    End Sub

    Public Property Xmin() As Double
        Set(ByVal value As Double)
            SetValue(0, value)
        End Set
        Get
            Return v(0)
        End Get
    End Property

    Public Property Xmax() As Double
        Set(ByVal value As Double)
            SetValue(1, value)
        End Set
        Get
            Return v(1)
        End Get
    End Property

    Public Property Ymin() As Double
        Set(ByVal value As Double)
            SetValue(2, value)
        End Set
        Get
            Return v(2)
        End Get
    End Property

    Public Property Ymax() As Double
        Set(ByVal value As Double)
            SetValue(3, value)
        End Set
        Get
            Return v(3)
        End Get
    End Property
End Class
