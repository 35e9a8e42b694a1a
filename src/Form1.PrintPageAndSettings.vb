' Prints the graph on the selected tab and applies saved settings to the form. pd_PrintPage lays
' out a plot box inside the page margins and draws in a fixed order: dashed grid, major and minor
' ticks, then every curve of the tab's data source in plot order, then white masks over everything
' outside the box, then the frame, legend, title, date, axis labels and rotated y title. PXW2P and
' PYW2P turn data coordinates into page coordinates for every element that sits on the axes, with
' a log10 option for y. Settings_Click shows a modal dialog and, on OK, calls Parameter_Set, which
' copies My.Settings into graph0 to graph5, the transform and nk input controls and the colour
' table, then refreshes the current tab's graph. The printing code reads shared state from the
' graph array indexed by TabControl1.SelectedIndex, Plotorder, Data, LineColor and My.Settings.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the whole printout on one page. The drawing order matters: the white masks painted
    ''' after the curves erase anything outside the plot box. So the curves need no clipping, but
    ''' the frame, legend and text must come after the masks or they would be wiped out.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim i As Integer
        Dim source As Integer
        Dim plotline As Pen
        Dim lnsize As Integer
        Dim j As Integer
        Dim logAxis As Boolean
        Dim leftpos, rightpos, toppos, bottompos As Integer
        Dim xp, yp As Integer
        Dim arr() As Double
        Dim shift, X1, X2, Y1, Y2 As Double
        Dim tk(,), tn(,) As Double
        Dim ticklen, imgsize As Integer
        Dim pmin, Xscale As Double
        Dim gstring As String
        Dim tsize As SizeF
        Dim sformat As StringFormat
        Dim plotLeft, rightReserve, lnsize1, lnsize2, bottomReserve, plotTop, labelWidth As Integer
        Dim ps As Font = Nothing
        Dim minor As Integer

        ' Mono's printer graphics place text in points while lines follow the page unit. Drawing
        ' in points scaled to hundredths of an inch puts both where they belong (text prints a
        ' little smaller). The preview needs no such help.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not sender.PrintController.IsPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.ScaleTransform(0.72F, 0.72F)
        End If

        ' All layout offsets below (100, 50, 250, 200, the legend spacing) are in the same
        ' Graphics unit as these margin bounds.
        rightpos = e.MarginBounds.Right
        bottompos = e.MarginBounds.Bottom
        leftpos = e.MarginBounds.Left
        toppos = e.MarginBounds.Top

        ' The graph on the selected tab supplies the visible window, the log flag and the data
        ' source. The same index later supplies the titles.
        X1 = graph(TabControl1.SelectedIndex).WXmin
        X2 = graph(TabControl1.SelectedIndex).WXmax
        Y1 = graph(TabControl1.SelectedIndex).WYmin
        Y2 = graph(TabControl1.SelectedIndex).WYmax
        logAxis = graph(TabControl1.SelectedIndex).Logplot
        source = graph(TabControl1.SelectedIndex).Datasource

        ' lnsize is the grid pen width, ticklen the major tick length, imgsize the curve pen
        ' width, lnsize1 the sample step between joined points (1 joins each neighbour) and
        ' lnsize2 the frame pen width.
        lnsize = 1
        ticklen = 8
        imgsize = 2
        lnsize1 = 1
        lnsize2 = 2
        ' plotLeft is the left edge of the plot box. rightReserve is the width reserved at the
        ' right: 250 leaves room for a side legend (setting 1), 20 otherwise.
        plotLeft = leftpos + 100
        If My.Settings.Print_Legend = 1 Then
            rightReserve = 250
        Else
            rightReserve = 20
        End If
        ' plotTop is the top edge of the plot box, 50 below the top margin. bottomReserve is the
        ' height reserved at the bottom: 200 leaves room for a legend below (setting 2), 50
        ' otherwise.
        plotTop = toppos + 50

        If My.Settings.Print_Legend = 2 Then
            bottomReserve = 200
        Else
            bottomReserve = 50
        End If

        ' An empty or reversed window would make PXW2P or PYW2P divide by zero or flip the axes.
        ' The method returns before anything is drawn.
        If X1 >= X2 Or Y1 >= Y2 Then
            MsgBox("Data Range Error", MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End If

        ' A log axis needs Log10(Y1), which is -Infinity or NaN for Y1 at or below 0.
        If logAxis Then
            If Y1 <= 0 Then
                MsgBox("Data Range Error", MsgBoxStyle.OkOnly, "Error")
                Exit Sub
            End If
        End If

        sformat = New StringFormat()
        ' The loops below read column 0 of rows 1 and up as major tick values. They read columns 1
        ' to 4 of every row from 0 as minor tick positions, so row 0 only adds minor ticks before
        ' the first major one. calcLLTPos supplies the table for a log y axis.
        tk = graph(TabControl1.SelectedIndex).calcTPos(X1, X2)
        If logAxis Then
            tn = graph(TabControl1.SelectedIndex).calcLLTPos(Y1, Y2)
        Else
            tn = graph(TabControl1.SelectedIndex).calcTPos(Y1, Y2)
        End If
        ' Vertical grid lines stop ticklen above the box bottom, and horizontal ones stop ticklen
        ' right of the box's left edge, so they do not run over the tick marks.
        plotline = New Pen(Color.LightBlue, lnsize)
        plotline.DashStyle = Drawing2D.DashStyle.Dash
        For i = 1 To tk.GetUpperBound(0)
            xp = PXW2P(tk(i, 0), X1, X2, rightpos, plotLeft, rightReserve)
            e.Graphics.DrawLine(plotline, xp, plotTop, xp, bottompos - bottomReserve - ticklen)
        Next i


        For i = 1 To tn.GetUpperBound(0)
            yp = PYW2P(tn(i, 0), Y1, Y2, bottompos, plotTop, bottomReserve, logAxis)
            e.Graphics.DrawLine(plotline, rightpos - rightReserve, yp, plotLeft + ticklen, yp)
        Next i
        ' The same pen is reused for the ticks, now black and solid. Its width is still lnsize.
        plotline.Color = System.Drawing.Color.Black
        plotline.DashStyle = Drawing2D.DashStyle.Solid

        For i = 1 To tk.GetUpperBound(0)
            xp = PXW2P(tk(i, 0), X1, X2, rightpos, plotLeft, rightReserve)
            e.Graphics.DrawLine(plotline, xp, bottompos - bottomReserve, xp, bottompos - bottomReserve - ticklen)
        Next i

        For i = 1 To tn.GetUpperBound(0)
            yp = PYW2P(tn(i, 0), Y1, Y2, bottompos, plotTop, bottomReserve, logAxis)
            e.Graphics.DrawLine(plotline, plotLeft, yp, plotLeft + ticklen, yp)
        Next i

        ' Minor ticks are CInt(8 * 0.5) = 4 long. Any that fall outside the window land outside
        ' the box and are hidden by the masks.
        For i = 0 To tk.GetUpperBound(0)
            For minor = 1 To 4
                xp = PXW2P(tk(i, minor), X1, X2, rightpos, plotLeft, rightReserve)
                e.Graphics.DrawLine(plotline, xp, bottompos - bottomReserve, xp, bottompos - bottomReserve - CInt(ticklen * 0.5))
            Next
        Next i

        For i = 0 To tn.GetUpperBound(0)
            For minor = 1 To 4
                yp = PYW2P(tn(i, minor), Y1, Y2, bottompos, plotTop, bottomReserve, logAxis)
                e.Graphics.DrawLine(plotline, plotLeft, yp, plotLeft + CInt(ticklen * 0.5), yp)
            Next
        Next i

        ' The pen now takes the curve width. Its colour is set per data set inside the loop.
        plotline.Width = imgsize
        arr = Nothing

        ' Plotorder(source) holds Data indices from element 1 on. Element 0 is never plotted, so
        ' an upper bound of 0 means there is nothing to draw.
        If Plotorder(source).GetUpperBound(0) > 0 Then
            For i = 1 To Plotorder(source).GetUpperBound(0)
                ' source picks the data set: 0 time signal, 1 spectrum, 2 phase, 3 absorption, 4 n, 5
                ' k.
                Select Case source
                    Case 0
                        pmin = Data(Plotorder(source)(i)).TDData.tMin
                        Xscale = Data(Plotorder(source)(i)).TDData.res
                        arr = Data(Plotorder(source)(i)).TDData.intensity
                        shift = Data(Plotorder(source)(i)).TDData.iShift
                    Case 1
                        pmin = Data(Plotorder(source)(i)).FTData.fMin
                        Xscale = Data(Plotorder(source)(i)).FTData.res
                        arr = Data(Plotorder(source)(i)).FTData.sbs
                        shift = Data(Plotorder(source)(i)).FTData.sShift
                    Case 2
                        pmin = Data(Plotorder(source)(i)).FTData.fMin
                        Xscale = Data(Plotorder(source)(i)).FTData.res
                        arr = Data(Plotorder(source)(i)).FTData.phase
                        shift = Data(Plotorder(source)(i)).FTData.pShift
                    Case 3
                        pmin = Data(Plotorder(source)(i)).ABData.fMin
                        Xscale = Data(Plotorder(source)(i)).ABData.res
                        arr = Data(Plotorder(source)(i)).ABData.abs
                        shift = Data(Plotorder(source)(i)).ABData.aShift
                    Case 4
                        pmin = Data(Plotorder(source)(i)).NKData.fMin
                        Xscale = Data(Plotorder(source)(i)).NKData.res
                        arr = Data(Plotorder(source)(i)).NKData.n
                        shift = Data(Plotorder(source)(i)).NKData.nShift
                    Case 5
                        pmin = Data(Plotorder(source)(i)).NKData.fMin
                        Xscale = Data(Plotorder(source)(i)).NKData.res
                        arr = Data(Plotorder(source)(i)).NKData.k
                        shift = Data(Plotorder(source)(i)).NKData.kShift
                End Select
                ' Each curve is drawn in the LineColor entry picked by its data set's Color value,
                ' which the legend below uses too.
                plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)

                ' Starting index, in samples, is one before the window's left edge, clamped at 0.
                ' Points outside the window are still drawn and masked later.
                j = CInt(Math.Max(Math.Floor((X1 - pmin) / Xscale) - 1, 0))
                ' The loop runs while a full step remains and carries on to the end of the array,
                ' past the right edge of the window. An empty array (upper bound -1) draws
                ' nothing.
                Do While j + lnsize1 <= arr.GetUpperBound(0)
                    ' On a log axis the sample shift multiplies, which moves the curve by a
                    ' constant distance. On a linear axis it adds. In log mode every plotted value
                    ' times shift must be positive, since PYW2P takes its Log10, so a segment that
                    ' ends at or below 0 is left out.
                    If logAxis = True Then
                        If arr(j) * shift > 0 And arr(j + lnsize1) * shift > 0 Then
                            e.Graphics.DrawLine(plotline, PXW2P(pmin + Xscale * j, X1, X2, rightpos, plotLeft, rightReserve), PYW2P(arr(j) * shift, Y1, Y2, bottompos, plotTop, bottomReserve, True), PXW2P(pmin + Xscale * (j + lnsize1), X1, X2, rightpos, plotLeft, rightReserve), PYW2P(arr(j + lnsize1) * shift, Y1, Y2, bottompos, plotTop, bottomReserve, True))
                        End If
                    Else
                        e.Graphics.DrawLine(plotline, PXW2P(pmin + Xscale * j, X1, X2, rightpos, plotLeft, rightReserve), PYW2P(arr(j) + shift, Y1, Y2, bottompos, plotTop, bottomReserve, False), PXW2P(pmin + Xscale * (j + lnsize1), X1, X2, rightpos, plotLeft, rightReserve), PYW2P(arr(j + lnsize1) + shift, Y1, Y2, bottompos, plotTop, bottomReserve, False))
                    End If
                    j = j + lnsize1
                Loop
            Next i
        End If

        ' These four fills cover above, below, left of and right of the plot box. They
        ' deliberately overrun the page so that curve, grid and tick overflow outside the box is
        ' whitened out.
        e.Graphics.FillRectangle(Brushes.White, 0, 0, rightpos, plotTop)
        e.Graphics.FillRectangle(Brushes.White, 0, bottompos - bottomReserve, rightpos, bottompos)
        e.Graphics.FillRectangle(Brushes.White, 0, 0, plotLeft, bottompos)
        e.Graphics.FillRectangle(Brushes.White, rightpos - rightReserve, 0, rightpos, bottompos)
        plotline.Color = System.Drawing.Color.Black
        plotline.Width = lnsize2
        ' The frame is drawn after the masks with the 2-wide pen, so its border covers the ends of
        ' clipped curves.
        e.Graphics.DrawRectangle(plotline, plotLeft, plotTop, rightpos - plotLeft - rightReserve, bottompos - plotTop - bottomReserve)

        ' The side legend box starts 20 right of the plot box and spans the remaining 230 of the
        ' 250 reserve. It matches the plot box in height.
        If My.Settings.Print_Legend = 1 Then
            e.Graphics.DrawRectangle(plotline, rightpos - rightReserve + 20, plotTop, rightReserve - 20, bottompos - plotTop - bottomReserve)
        End If
        ' The bottom legend box starts 70 below the plot box and fills the rest of the 200
        ' reserve.
        If My.Settings.Print_Legend = 2 Then
            e.Graphics.DrawRectangle(plotline, plotLeft, bottompos - bottomReserve + 70, rightpos - plotLeft - rightReserve, bottomReserve - 70)
        End If
        ' Side legend entries are 20 apart, starting 20 below plotTop. Each shows a 20-wide line
        ' sample and a name clipped with an ellipsis to a 190-wide box. The loop stops at the
        ' first entry whose lower half would pass the box bottom. For example, a box 500 high
        ' shows entries while 20 * i + 10 <= 500, which is 24 of them.
        If My.Settings.Print_Legend = 1 Then
            sformat.Trimming = StringTrimming.EllipsisCharacter
            ps = New Font("Arial", 10)

            If Plotorder(source).GetUpperBound(0) > 0 Then
                For i = 1 To Plotorder(source).GetUpperBound(0)
                    If plotTop + 20 * (i) + 10 > bottompos - bottomReserve Then
                        Exit For
                    End If
                    plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)
                    e.Graphics.DrawLine(plotline, rightpos - rightReserve + 30, plotTop + 20 * i, rightpos - rightReserve + 50, plotTop + 20 * i)
                    e.Graphics.DrawString(Data(Plotorder(source)(i)).name, ps, Brushes.Black, New RectangleF(rightpos - rightReserve + 60, plotTop + 20 * i - 10, 190, 20), sformat)
                Next i
            End If
        End If
        ' The bottom legend holds up to three columns of six, at 30, 330 and 630 right of
        ' plotLeft, with row k at box bottom + 65 + 20k. For example, 15 data sets fill column 1
        ' with 1 to 6, column 2 with 7 to 12 and column 3 with 13 to 15. Entries past 18 are not
        ' shown.
        If My.Settings.Print_Legend = 2 Then
            sformat.Trimming = StringTrimming.EllipsisCharacter
            ps = New Font("Arial", 10)

            If Plotorder(source).GetUpperBound(0) > 0 Then
                If Plotorder(source).GetUpperBound(0) < 7 Then
                    For i = 1 To Plotorder(source).GetUpperBound(0)
                        plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)
                        e.Graphics.DrawLine(plotline, plotLeft + 30, bottompos - bottomReserve + 65 + 20 * i, plotLeft + 50, bottompos - bottomReserve + 65 + 20 * i)
                        e.Graphics.DrawString(Data(Plotorder(source)(i)).name, ps, Brushes.Black, New RectangleF(plotLeft + 60, bottompos - bottomReserve + 65 + 20 * i - 10, 220, 20), sformat)
                    Next i

                ElseIf Plotorder(source).GetUpperBound(0) < 13 Then
                    For i = 1 To 6
                        plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)
                        e.Graphics.DrawLine(plotline, plotLeft + 30, bottompos - bottomReserve + 65 + 20 * i, plotLeft + 50, bottompos - bottomReserve + 65 + 20 * i)
                        e.Graphics.DrawString(Data(Plotorder(source)(i)).name, ps, Brushes.Black, New RectangleF(plotLeft + 60, bottompos - bottomReserve + 65 + 20 * i - 10, 220, 20), sformat)
                    Next i
                    For i = 7 To Plotorder(source).GetUpperBound(0)
                        plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)
                        e.Graphics.DrawLine(plotline, plotLeft + 330, bottompos - bottomReserve + 65 + 20 * (i - 6), plotLeft + 350, bottompos - bottomReserve + 65 + 20 * (i - 6))
                        e.Graphics.DrawString(Data(Plotorder(source)(i)).name, ps, Brushes.Black, New RectangleF(plotLeft + 360, bottompos - bottomReserve + 65 + 20 * (i - 6) - 10, 220, 20), sformat)
                    Next i
                Else
                    For i = 1 To 6
                        plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)
                        e.Graphics.DrawLine(plotline, plotLeft + 30, bottompos - bottomReserve + 65 + 20 * i, plotLeft + 50, bottompos - bottomReserve + 65 + 20 * i)
                        e.Graphics.DrawString(Data(Plotorder(source)(i)).name, ps, Brushes.Black, New RectangleF(plotLeft + 60, bottompos - bottomReserve + 65 + 20 * i - 10, 220, 20), sformat)
                    Next i
                    For i = 7 To 12
                        plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)
                        e.Graphics.DrawLine(plotline, plotLeft + 330, bottompos - bottomReserve + 65 + 20 * (i - 6), plotLeft + 350, bottompos - bottomReserve + 65 + 20 * (i - 6))
                        e.Graphics.DrawString(Data(Plotorder(source)(i)).name, ps, Brushes.Black, New RectangleF(plotLeft + 360, bottompos - bottomReserve + 65 + 20 * (i - 6) - 10, 220, 20), sformat)
                    Next i
                    If Plotorder(source).GetUpperBound(0) < 19 Then
                        For i = 13 To Plotorder(source).GetUpperBound(0)
                            plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)
                            e.Graphics.DrawLine(plotline, plotLeft + 630, bottompos - bottomReserve + 65 + 20 * (i - 12), plotLeft + 650, bottompos - bottomReserve + 65 + 20 * (i - 12))
                            e.Graphics.DrawString(Data(Plotorder(source)(i)).name, ps, Brushes.Black, New RectangleF(plotLeft + 660, bottompos - bottomReserve + 65 + 20 * (i - 12) - 10, 220, 20), sformat)
                        Next i
                    Else
                        For i = 13 To 18
                            plotline.Color = LineColor(Data(Plotorder(source)(i)).Color)
                            e.Graphics.DrawLine(plotline, plotLeft + 630, bottompos - bottomReserve + 65 + 20 * (i - 12), plotLeft + 650, bottompos - bottomReserve + 65 + 20 * (i - 12))
                            e.Graphics.DrawString(Data(Plotorder(source)(i)).name, ps, Brushes.Black, New RectangleF(plotLeft + 660, bottompos - bottomReserve + 65 + 20 * (i - 12) - 10, 220, 20), sformat)
                        Next i
                    End If
                End If
            End If
        End If
        'plot
        tsize = e.Graphics.MeasureString(graph(TabControl1.SelectedIndex).Plottitle, My.Settings.Graph_TFont, 1000, sformat)
        ' Centred over the plot box, not the page. For example, plotLeft 200, rightpos 800,
        ' rightReserve 20 and title width 100 give x = (800 + 200 - 20 - 100) / 2 = 440, which
        ' centres the title on 490.
        e.Graphics.DrawString(graph(TabControl1.SelectedIndex).Plottitle, My.Settings.Graph_TFont, Brushes.Black, ((rightpos + plotLeft - rightReserve - tsize.Width) / 2), plotTop - tsize.Height - 10)

        'date
        If My.Settings.Print_Date Then
            ' The current local time in the default format is drawn right-aligned to the right
            ' margin at the top margin, using the x axis font.
            Dim date1 As DateTime = DateTime.Now
            tsize = e.Graphics.MeasureString(date1.ToString, My.Settings.Graph_XFont, 1000, sformat)
            e.Graphics.DrawString(date1.ToString, My.Settings.Graph_XFont, Brushes.Black, rightpos - tsize.Width, toppos)
        End If

        'x title
        tsize = e.Graphics.MeasureString(graph(TabControl1.SelectedIndex).Plotxtitle, My.Settings.Graph_XFont, 1000, sformat)
        ' The x title sits below the tick labels, at the box bottom plus its own height plus 12.
        e.Graphics.DrawString(graph(TabControl1.SelectedIndex).Plotxtitle, My.Settings.Graph_XFont, Brushes.Black, ((rightpos + plotLeft - rightReserve - tsize.Width) / 2), bottompos - bottomReserve + tsize.Height + 12)

        'x label

        For i = 1 To tk.GetUpperBound(0)
            gstring = tk(i, 0)
            xp = PXW2P(tk(i, 0), X1, X2, rightpos, plotLeft, rightReserve)
            tsize = e.Graphics.MeasureString(gstring, My.Settings.Graph_LFont, 1000, sformat)
            If xp + (tsize.Width) / 2 > rightpos Then
                e.Graphics.DrawString(gstring, My.Settings.Graph_LFont, Brushes.Black, xp - tsize.Width, bottompos - bottomReserve + (tsize.Height) / 2 - 5)
            ElseIf xp - (tsize.Width) / 2 < plotLeft Then
                e.Graphics.DrawString(gstring, My.Settings.Graph_LFont, Brushes.Black, xp, bottompos - bottomReserve + (tsize.Height) / 2 - 5)
            Else
                e.Graphics.DrawString(gstring, My.Settings.Graph_LFont, Brushes.Black, xp - tsize.Width / 2, bottompos - bottomReserve + (tsize.Height) / 2 - 5)
            End If
        Next i

        'y label
        labelWidth = 0
        ' Y labels are right-aligned 2 units left of the box edge and centred vertically on their
        ' tick.
        For i = 1 To tn.GetUpperBound(0)
            gstring = tn(i, 0)
            yp = PYW2P(tn(i, 0), Y1, Y2, bottompos, plotTop, bottomReserve, logAxis)
            tsize = e.Graphics.MeasureString(gstring, My.Settings.Graph_LFont, 1000, sformat)
            ' labelWidth keeps the widest y label so the rotated y title can sit clear of all of
            ' them.
            If tsize.Width > labelWidth Then
                labelWidth = tsize.Width
            End If
            e.Graphics.DrawString(gstring, My.Settings.Graph_LFont, Brushes.Black, plotLeft - tsize.Width - 2, yp - (tsize.Height) / 2)
        Next i
        ' After a -90° rotation about the origin, drawn x becomes page -y and drawn y becomes page
        ' x. So the negative x below centres the title vertically between plotTop and bottompos -
        ' bottomReserve.
        e.Graphics.RotateTransform(-90)

        tsize = e.Graphics.MeasureString(graph(TabControl1.SelectedIndex).Plotytitle, My.Settings.Graph_YFont, 1000, sformat)
        ' Example: plotTop 150, box bottom 950, title width 200 give x = -(950 + 150 + 200) / 2 =
        ' -650. The text runs from drawn x -650 to -450, which is page y 650 up to 450, centred on
        ' 550. The drawn y puts it 5 left of the widest label.
        e.Graphics.DrawString(graph(TabControl1.SelectedIndex).Plotytitle, My.Settings.Graph_YFont, Brushes.Black, -(bottompos + plotTop - bottomReserve + tsize.Width) / 2, plotLeft - labelWidth - tsize.Height - 5)
        ' The rotation is undone so that the transform is back to its state before the y title.
        e.Graphics.RotateTransform(90)
        ' Only the pen and the legend font are created here. ps stays Nothing when no legend is
        ' printed, and the settings fonts are left alone.
        plotline.Dispose()
        If ps IsNot Nothing Then ps.Dispose()

        ' The whole graph fits on one page, so printing ends after this call.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Maps a data x to a page x. right is the right edge coordinate, not a span. Example: x 5,
    ''' range 0–10, right 800, ofleft 200, ofright 20 gives 580 * 0.5 + 200 = 490. xmax must exceed
    ''' xmin.
    ''' </summary>
    Public Function PXW2P(ByVal x As Double, ByVal xmin As Double, ByVal xmax As Double, ByVal right As Integer, ByVal ofleft As Integer, ByVal ofright As Integer) As Integer

        Dim xp As Integer
        ' Values outside xmin to xmax extrapolate linearly, landing outside the box, which is why
        ' the curve overflow needs masking. CInt rounds to the nearest integer.
        xp = CInt((right - ofleft - ofright) * (x - xmin) / (xmax - xmin)) + ofleft
        Return xp

    End Function

    ''' <summary>
    ''' Maps a data y to a page y with the axis inverted: ymin lands on bottom - ofbottom and ymax
    ''' lands on oftop. With log set, y, ymin and ymax must all be positive. A zero or negative y
    ''' gives an infinite or NaN value that CInt cannot convert.
    ''' </summary>
    Public Function PYW2P(ByVal y As Double, ByVal ymin As Double, ByVal ymax As Double, ByVal bottom As Integer, ByVal oftop As Integer, ByVal ofbottom As Integer, ByVal log As Boolean) As Integer
        Dim yp As Integer
        Dim ymaxl, yminl As Double
        If log = True Then
            ymaxl = Math.Log10(ymax)
            yminl = Math.Log10(ymin)
            y = Math.Log10(y)
            ' Example: ymin 1, ymax 100, y 10 gives logs 0, 2 and 1, a fraction of 0.5, so the
            ' point lands halfway up the box.
            yp = bottom - ofbottom - CInt((bottom - oftop - ofbottom) * (y - yminl) / (ymaxl - yminl))
        Else
            yp = bottom - ofbottom - CInt((bottom - oftop - ofbottom) * (y - ymin) / (ymax - ymin))
        End If
        Return yp

    End Function

    ''' <summary>
    ''' Dialog2 is centred over this form by hand before it is shown modally. Only when it closes
    ''' with OK are the settings applied and the current tab's graph repainted. Other tabs pick up
    ''' the new values when they next draw.
    ''' </summary>
    Private Sub Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonSetting.Click, ToolStripSetting.Click
        Dialog2.StartPosition = FormStartPosition.Manual
        Dialog2.Left = Me.Left + (Me.Width - Dialog2.Width) \ 2
        Dialog2.Top = Me.Top + (Me.Height - Dialog2.Height) \ 2
        Dialog2.Owner = Me
        Dialog2.ShowDialog()
        ' The result is read from the dialog after ShowDialog returns, so it reflects how the
        ' dialog was closed.
        If Dialog2.DialogResult = Windows.Forms.DialogResult.OK Then
            Parameter_Set()
            graph(TabControl1.SelectedIndex).Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Pushes saved settings into the six graph objects, the transform and nk input controls and
    ''' the colour table. The NumericUpDown values and ComboBox indices must lie within each
    ''' control's range, or the assignment throws.
    ''' </summary>
    Private Sub Parameter_Set()
        graph0.Plottitle = My.Settings.Graph_Title0
        graph0.Plotxtitle = My.Settings.Graph_xl0
        graph0.Plotytitle = My.Settings.Graph_yl0
        graph0.Fastplot = My.Settings.Graph_quick0
        graph1.Plottitle = My.Settings.Graph_Title1
        graph1.Plotxtitle = My.Settings.Graph_xl1
        graph1.Plotytitle = My.Settings.Graph_yl1
        graph1.Fastplot = My.Settings.Graph_quick1
        graph2.Plottitle = My.Settings.Graph_Title2
        graph2.Plotxtitle = My.Settings.Graph_xl2
        graph2.Plotytitle = My.Settings.Graph_yl2
        graph2.Fastplot = My.Settings.Graph_quick2
        ' Abs_Abs picks which of two saved title and y label pairs graph3 shows. Its x label and
        ' fast plot flag are shared by both choices.
        If My.Settings.Abs_Abs = True Then
            graph3.Plottitle = My.Settings.Graph_Title3
            graph3.Plotytitle = My.Settings.Graph_yl3
        Else
            graph3.Plottitle = My.Settings.Graph_Title31
            graph3.Plotytitle = My.Settings.Graph_yl31
        End If

        graph3.Plotxtitle = My.Settings.Graph_xl3
        graph3.Fastplot = My.Settings.Graph_quick3
        graph4.Plottitle = My.Settings.Graph_Title4
        graph4.Plotxtitle = My.Settings.Graph_xl4
        graph4.Plotytitle = My.Settings.Graph_yl4
        graph4.Fastplot = My.Settings.Graph_quick4
        graph5.Plottitle = My.Settings.Graph_Title5
        graph5.Plotxtitle = My.Settings.Graph_xl5
        graph5.Plotytitle = My.Settings.Graph_yl5
        graph5.Fastplot = My.Settings.Graph_quick5
        NumericUpDown1.Value = My.Settings.FT_InputL
        NumericUpDown4.Value = My.Settings.FT_InputH
        NumericUpDown2.Value = My.Settings.FT_OutputL
        NumericUpDown3.Value = My.Settings.FT_OutputH
        CheckBox1.Checked = My.Settings.FT_InputALL
        CheckBox3.Checked = My.Settings.FT_InputDisp
        CheckBox2.Checked = My.Settings.FT_OutputALL
        ComboBox1.SelectedIndex = My.Settings.FT_ZF
        ComboBox3.SelectedIndex = My.Settings.FT_Apd
        TextBox1.Text = My.Settings.nk_initn
        TextBox2.Text = My.Settings.nk_initk
        TextBox3.Text = My.Settings.nk_thickness
        NumericUpDown5.Value = My.Settings.nk_reflect

        ' The eight saved colours fill NodeColor, which is then assigned to LineColor, the table
        ' the printout indexes by each data set's Color value. MakeDataIcon and MakeColorBMP run
        ' only after the table is filled.
        NodeColor(0) = My.Settings.Color0
        NodeColor(1) = My.Settings.Color1
        NodeColor(2) = My.Settings.Color2
        NodeColor(3) = My.Settings.Color3
        NodeColor(4) = My.Settings.Color4
        NodeColor(5) = My.Settings.Color5
        NodeColor(6) = My.Settings.Color6
        NodeColor(7) = My.Settings.Color7
        LineColor = NodeColor
        MakeDataIcon()
        MakeColorBMP()
    End Sub

End Class
