''' <summary>
''' A PictureBox that draws a line plot of one of six kinds of measured data and converts between
''' data ("world") coordinates and pixels. The four margin offsets and the axis limits xmin, xmax,
''' ymin and ymax are shared by every converter and by the Paint handler, so changing any of them
''' moves both the drawing and mouse-to-data lookups. On each paint, the handler computes tick
''' positions with calcTPos or calcLLTPos and draws the grid, ticks and curves. It then draws the
''' cursor, whites out the margins to hide anything drawn outside the frame, and adds the frame and
''' labels. The curves come from Data, chosen through the index list Plotorder(datasrc), so
''' Datasource selects both the titles and which arrays are plotted.
''' </summary>
Public Class Plot
    Inherits PictureBox
    '構造函式
    Public Sub New()
        MyBase.New()
        ' Pixel margins: ofstX1 is the left margin, ofstX2 the right, ofstY1 the top and ofstY2
        ' the bottom, as the converters below use them. ymin starts above 0 so that switching to a
        ' log axis works without changing the range first.
        ofstX1 = 80
        ofstX2 = 5
        ofstY1 = 35
        ofstY2 = 45
        xmin = 0
        xmax = 10
        ymin = 0.001
        ymax = 10
        linewidth = 2
        framewidth = 2
        gridwidth = 1
        ticksize = 10
        tickwidth = 1
        BackColor = Color.White
        Dock = DockStyle.Fill
        ResizeRedraw = True
        MinimumSize = New Size(200, 150)
    End Sub
    ''' <summary>
    ''' log selects a logarithmic y axis, fast draws only about one segment per pixel column, and cs
    ''' draws the cursor marker.
    ''' </summary>
    Private log As Boolean = False, fast As Boolean = True, cs As Boolean = False
    ''' <summary>
    ''' cx and cy are the cursor position in data units, not pixels.
    ''' </summary>
    Private xmin As Double, xmax As Double, ymin As Double, ymax As Double, cx As Double, cy As Double
    Private ofstX1 As Integer, ofstX2 As Integer, ofstY1 As Integer, ofstY2 As Integer
    Private framewidth As Integer, linewidth As Integer, gridwidth As Integer
    Private ticksize As Integer, tickwidth As Integer
    Private title As String, xtitle As String, ytitle As String
    ''' <summary>
    ''' datasrc of -1 means no data kind has been chosen yet, so no titles are set.
    ''' </summary>
    Private datasrc As Integer = -1, pno As Integer = 0
    Public Property Datasource() As Integer
        Get
            Return datasrc
        End Get
        Set(ByVal value As Integer)
            datasrc = value
            ' Only the values 0 to 5 set titles; any other value leaves the previous titles in
            ' place. Assign Plottitle and the axis titles after Datasource, or they are
            ' overwritten.
            Select Case datasrc
                Case 0
                    title = "Time Domain Data"
                    xtitle = "Time / ps"
                    ytitle = "Intensity / a.u."
                Case 1
                    title = "Single Beam Spectrum"
                    xtitle = "Frequency / THz"
                    ytitle = "Power / a.u."
                Case 2
                    title = "Phase Spectrum"
                    xtitle = "Frequency / THz"
                    ytitle = "Phase / rad."
                Case 3
                    title = "Absorbance"
                    xtitle = "Frequency / THz"
                    ytitle = "Absorbance"
                Case 4
                    title = "Refractive Index n"
                    xtitle = "Frequency / THz"
                    ytitle = "n"
                Case 5
                    title = "Refractive Index k"
                    xtitle = "Frequency / THz"
                    ytitle = "k"
            End Select
        End Set
    End Property
    Public Property Logplot() As Boolean
        Get
            Return log
        End Get
        Set(ByVal value As Boolean)
            log = value
        End Set
    End Property
    Public Property csshow() As Boolean
        Get
            Return cs
        End Get
        Set(ByVal value As Boolean)
            cs = value
        End Set
    End Property
    Public Property cursorx() As Double
        Get
            Return cx
        End Get
        Set(ByVal value As Double)
            ' A value outside the current x range is dropped silently and the old cursor position
            ' stays. The cursor is not re-clamped when the range changes later.
            If value <= xmax And value >= xmin Then
                cx = value
            End If
        End Set
    End Property
    Public Property cursory() As Double
        Get
            Return cy
        End Get
        Set(ByVal value As Double)
            If value <= ymax And value >= ymin Then
                cy = value
            End If
        End Set
    End Property
    Public Property Fastplot() As Boolean
        Get
            Return fast
        End Get
        Set(ByVal value As Boolean)
            fast = value
        End Set
    End Property
    Public Property WXmin() As Double
        Get
            Return xmin
        End Get
        Set(ByVal value As Double)
            xmin = value
        End Set
    End Property
    Public Property WXmax() As Double
        Get
            Return xmax
        End Get
        Set(ByVal value As Double)
            ' A value is accepted only if it is above the current xmin. WXmin is not checked, so
            ' assigning WXmin first and then WXmax always succeeds.
            If value > xmin Then
                xmax = value
            End If
        End Set
    End Property
    Public Property WYmin() As Double
        Get
            Return ymin
        End Get
        Set(ByVal value As Double)
            ' With ymin=0.001 and ymax=10, setting a range of 20 to 100 by assigning WYmin=20
            ' first is rejected because 20 ≥ 10, so assign WYmax first. Logplot must already be
            ' set for the positive-value check to apply.
            If value < ymax Then
                If log Then
                    If value > 0 Then ymin = value
                Else
                    ymin = value
                End If
            End If
        End Set
    End Property
    Public Property WYmax() As Double
        Get
            Return ymax
        End Get
        Set(ByVal value As Double)
            If value > ymin Then
                ymax = value
            End If
        End Set
    End Property
    Public Property xOffset1() As Double
        Get
            Return ofstX1
        End Get
        Set(ByVal value As Double)
            ' The field is an Integer, so the Double is rounded to whole pixels.
            ofstX1 = value
        End Set
    End Property
    Public Property xOffset2() As Double
        Get
            Return ofstX2
        End Get
        Set(ByVal value As Double)
            ofstX2 = value
        End Set
    End Property
    Public Property yOffset1() As Double
        Get
            Return ofstY1
        End Get
        Set(ByVal value As Double)
            ofstY1 = value
        End Set
    End Property
    Public Property yOffset2() As Double
        Get
            Return ofstY2
        End Get
        Set(ByVal value As Double)
            ofstY2 = value
        End Set
    End Property
    Public Property Plottitle() As String
        Get
            Return title
        End Get
        Set(ByVal value As String)
            title = value
        End Set
    End Property
    Public Property Plotxtitle() As String
        Get
            Return xtitle
        End Get
        Set(ByVal value As String)
            xtitle = value
        End Set
    End Property
    Public Property Plotytitle() As String
        Get
            Return ytitle
        End Get
        Set(ByVal value As String)
            ytitle = value
        End Set
    End Property
    Public ReadOnly Property Plotno() As String
        Get
            Return pno
        End Get
    End Property
    '公開函式
    Public Function calcTPos(ByVal min As Double, ByVal max As Double) As Double(,)
        Dim i As Integer, j As Integer
        Dim dI1 As Double = 10 ^ (CInt(Math.Log10(max - min)) - 1)
        Dim dI2 As Double
        ' Only one adjustment is made, doubling or halving the step once.
        If (max - min) / dI1 > 6 Then
            dI1 *= 2
        ElseIf (max - min) / dI1 < 2 Then
            dI1 /= 2
        End If
        dI2 = dI1 / 5
        j = Math.Ceiling(min / dI1)
        i = Math.Floor(max / dI1)
        ' The bounds are upper indices, so there are i-j+2 rows. Minor ticks that fall outside min
        ' and max are still returned and are later hidden by the margin fill.
        Dim tp(i - j + 1, 4) As Double
        For x As Integer = 0 To i - j
            tp(x + 1, 0) = j * dI1 + dI1 * x
            For y As Integer = 1 To 4
                tp(x + 1, y) = tp(x + 1, 0) + dI2 * y
            Next
        Next
        For y As Integer = 1 To 4
            tp(0, y) = tp(1, 0) - dI1 + dI2 * y
        Next
        Return tp
    End Function
    ''' <summary>
    ''' Decade ticks for a log axis. The first major tick is the lowest power of ten at or above
    ''' min, and minor ticks sit at 2, 4, 6 and 8 times each decade. Example: min 0.001, max 10
    ''' gives d2=-3. The loop fills pa with 0.001, 0.01, 0.1, 1 and 10 and stops at 10 with j=5.
    ''' Rows 1 to 4 then hold 0.001 through 1, and row 0 holds 0.0002 to 0.0008.
    ''' </summary>
    Public Function calcLLTPos(ByVal min As Double, ByVal max As Double) As Double(,)
        Dim i As Integer, j As Integer
        Dim d2 As Double = Math.Ceiling(Math.Log10(min)), dT As Double
        Dim pa As Double() = New Double(100) {}
        pa(0) = 10 ^ d2
        i = 0
        j = 0
        ' dT starts at 0, so the loop runs at least once. It ends after storing the first power of
        ' ten that is not below max.
        Do While dT < max
            dT = 10 ^ i * pa(0)
            pa(i) = dT
            j += 1
            i += 1
        Loop
        Dim tp(j - 1, 4) As Double
        ' Only j-1 rows are filled, so the last stored power, the one at or above max, gets no
        ' row.
        For x As Integer = 0 To j - 2
            tp(x + 1, 0) = pa(x)
            tp(x + 1, 1) = pa(x) * 2
            tp(x + 1, 2) = pa(x) * 4
            tp(x + 1, 3) = pa(x) * 6
            tp(x + 1, 4) = pa(x) * 8
        Next
        tp(0, 1) = 10 ^ d2 * 0.2
        tp(0, 2) = 10 ^ d2 * 0.4
        tp(0, 3) = 10 ^ d2 * 0.6
        tp(0, 4) = 10 ^ d2 * 0.8
        Return tp
    End Function
    Public Function XW2P(ByVal x As Double) As Integer
        Dim c As Integer
        ' Example: Width 400 gives a plot width of 400-80-5=315. For x=5 on 0 to 10 that is 157.5,
        ' which CInt rounds to 158, plus 80 gives pixel 238.
        c = CInt((Width - ofstX1 - ofstX2) * (x - xmin) / (xmax - xmin)) + ofstX1
        Return c
    End Function
    Public Function YW2P(ByVal y As Double) As Integer
        Dim c As Integer
        If Logplot Then
            Dim logYmax As Double = Math.Log10(ymax)
            Dim logYmin As Double = Math.Log10(ymin)
            y = Math.Log10(y)
            ' Pixel rows grow downward, so the value is subtracted from the bottom edge, and ymin
            ' maps to Height-ofstY2. Example: Height 300 gives 220 plot rows. For y=1 on 0.001 to
            ' 10, the logs are -3 to 1, so (0+3)/4·220=165, and the pixel row is 300-45-165=90.
            c = Height - ofstY2 - CInt((Height - ofstY1 - ofstY2) * (y - logYmin) / (logYmax - logYmin))
        Else
            c = Height - ofstY2 - CInt((Height - ofstY1 - ofstY2) * (y - ymin) / (ymax - ymin))
        End If
        Return c
    End Function
    ''' <summary>
    ''' The input is a Point, so world coordinates are whole numbers here.
    ''' </summary>
    Public Function W2P(ByVal L As Point) As Point
        Dim D As Point
        D.X = XW2P(L.X)
        D.Y = YW2P(L.Y)
        Return D
    End Function
    Public Function XP2W(ByVal x As Integer) As Double
        Dim wx As Double
        ' Inverse of XW2P without rounding, so a pixel maps back to a fractional data value.
        wx = (x - ofstX1) * (xmax - xmin) / (Width - ofstX1 - ofstX2) + xmin
        Return wx
    End Function
    Public Function YP2W(ByVal y As Integer) As Double
        Dim wy As Double
        If Logplot Then
            Dim logYmax As Double = Math.Log10(ymax)
            Dim logYmin As Double = Math.Log10(ymin)
            ' Inverse of the log branch of YW2P: ymin·10^(fraction of plot height × decades).
            ' Example: pixel 90 gives 165·4/220=3 decades, and 0.001·10^3=1.
            wy = 10 ^ ((Height - ofstY2 - y) * (logYmax - logYmin) / (Height - ofstY1 - ofstY2)) * ymin
        Else
            wy = (Height - ofstY2 - y) * (ymax - ymin) / (Height - ofstY1 - ofstY2) + ymin
        End If
        Return wy
    End Function
    Public Function P2W(ByVal L As Point) As PointF
        Dim WL As PointF
        WL.X = XP2W(L.X)
        WL.Y = YP2W(L.Y)
        Return WL
    End Function
    '繪圖函式
    Private Sub MePaint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim i As Integer, j As Integer, k As Integer = 0
        Dim sf As StringFormat = New StringFormat
        Dim SF2 As SizeF
        Dim xTP As Double(,), yTP As Double(,)
        ' ymin equal to ymax passes this check and is widened below instead. The widening changes
        ' the stored limits, so 5 to 5 becomes 4 to 6 for good.
        If xmin >= xmax Or ymin > ymax Then
            Dim fnt As New Font("Times New Roman", 24.0F, Drawing.FontStyle.Italic)
            e.Graphics.DrawString("Data Range Error", fnt, Brushes.LightGray, (Width - 300) / 2, (Height - 12) / 2)
            fnt.Dispose()
            sf.Dispose()
            Exit Sub
        ElseIf ymin = ymax Then
            ymin -= 1
            ymax += 1
        End If
        ' Checked after the widening, because the widening can push ymin to 0 or below.
        If Logplot And ymin <= 0 Then
            Dim fnt As New Font("Times New Roman", 24.0F, Drawing.FontStyle.Italic)
            e.Graphics.DrawString("Error: Minimum y < 0", fnt, Brushes.LightGray, (Width - 300) / 2, (Height - 12) / 2)
            fnt.Dispose()
            sf.Dispose()
            Exit Sub
        End If
        xTP = calcTPos(xmin, xmax)
        If Logplot Then
            yTP = calcLLTPos(ymin, ymax)
        Else
            yTP = calcTPos(ymin, ymax)
        End If

        Dim pen As New Pen(Color.LightBlue, tickwidth)
        pen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
        Dim xp As Integer
        Dim yp As Integer
        For i = 1 To xTP.GetUpperBound(0)
            xp = XW2P(xTP(i, 0))
            ' Grid lines stop ticksize short of the bottom and left frame edges, leaving room for
            ' the solid ticks drawn next.
            e.Graphics.DrawLine(pen, xp, ofstY1, xp, Height - ofstY2 - ticksize)
        Next
        For i = 1 To yTP.GetUpperBound(0)
            yp = YW2P(yTP(i, 0))
            e.Graphics.DrawLine(pen, Width - ofstX2, yp, ofstX1 + ticksize, yp)
        Next

        pen.Color = Color.Black
        pen.DashStyle = Drawing.Drawing2D.DashStyle.Solid
        For i = 1 To xTP.GetUpperBound(0)
            xp = XW2P(xTP(i, 0))
            e.Graphics.DrawLine(pen, xp, Height - ofstY2, xp, Height - ofstY2 - ticksize)
        Next
        For i = 1 To yTP.GetUpperBound(0)
            yp = YW2P(yTP(i, 0))
            e.Graphics.DrawLine(pen, ofstX1, yp, ofstX1 + ticksize, yp)
        Next
        ' Minor ticks are half length. Row 0 is included here but not for major ticks, because row
        ' 0 has no major position.
        For i = 0 To xTP.GetUpperBound(0)
            For j = 1 To 4
                xp = XW2P(xTP(i, j))
                e.Graphics.DrawLine(pen, xp, Height - ofstY2, xp, Height - ofstY2 - CInt(ticksize * 0.5))
            Next
        Next
        For i = 0 To yTP.GetUpperBound(0)
            For j = 1 To 4
                yp = YW2P(yTP(i, j))
                e.Graphics.DrawLine(pen, ofstX1, yp, ofstX1 + CInt(ticksize * 0.5), yp)
            Next
        Next
        pen.Width = linewidth
        Dim values As Double() = Nothing
        Dim ts As Double, res As Double
        Dim shift As Double
        ' Entries are read from index 1, so an upper bound of 0 means there is nothing to plot.
        If Plotorder(datasrc).GetUpperBound(0) > 0 Then
            For i = 1 To Plotorder(datasrc).GetUpperBound(0)
                ' For each curve, ts is the x value of sample 0, res is the x step between
                ' samples, and shift is the offset applied to the values.
                Select Case datasrc
                    Case 0
                        ts = Data(Plotorder(datasrc)(i)).TDData.tMin
                        res = Data(Plotorder(datasrc)(i)).TDData.res
                        values = Data(Plotorder(datasrc)(i)).TDData.intensity
                        shift = Data(Plotorder(datasrc)(i)).TDData.iShift
                    Case 1
                        ts = Data(Plotorder(datasrc)(i)).FTData.fMin
                        res = Data(Plotorder(datasrc)(i)).FTData.res
                        values = Data(Plotorder(datasrc)(i)).FTData.sbs
                        shift = Data(Plotorder(datasrc)(i)).FTData.sShift
                    Case 2
                        ts = Data(Plotorder(datasrc)(i)).FTData.fMin
                        res = Data(Plotorder(datasrc)(i)).FTData.res
                        values = Data(Plotorder(datasrc)(i)).FTData.phase
                        shift = Data(Plotorder(datasrc)(i)).FTData.pShift
                    Case 3
                        ts = Data(Plotorder(datasrc)(i)).ABData.fMin
                        res = Data(Plotorder(datasrc)(i)).ABData.res
                        values = Data(Plotorder(datasrc)(i)).ABData.abs
                        shift = Data(Plotorder(datasrc)(i)).ABData.aShift
                    Case 4
                        ts = Data(Plotorder(datasrc)(i)).NKData.fMin
                        res = Data(Plotorder(datasrc)(i)).NKData.res
                        values = Data(Plotorder(datasrc)(i)).NKData.n
                        shift = Data(Plotorder(datasrc)(i)).NKData.nShift
                    Case 5
                        ts = Data(Plotorder(datasrc)(i)).NKData.fMin
                        res = Data(Plotorder(datasrc)(i)).NKData.res
                        values = Data(Plotorder(datasrc)(i)).NKData.k
                        shift = Data(Plotorder(datasrc)(i)).NKData.kShift
                End Select
                pen.Color = LineColor(Data(Plotorder(datasrc)(i)).Color)
                If Fastplot Then
                    ' Number of samples per pixel column, rounded up. Example: a range of 10, res
                    ' 0.01 and 315 columns gives 1000/315 = 3.17, so k=4 and every fourth sample
                    ' is joined.
                    k = Math.Ceiling((xmax - xmin) / res / (Width - ofstX1 - ofstX2))
                Else
                    k = 1
                End If
                ' Starts one sample before the left edge of the view, or at the first sample.
                j = Math.Max(Math.Floor((xmin - ts) / res) - 1, 0)
                ' Each segment joins samples j and j+k. A tail shorter than k samples at the end
                ' is not drawn.
                Do While j + k <= values.GetUpperBound(0)
                    ' Shift is multiplied in log scale, which moves the curve by a fixed distance
                    ' on the log axis, and added in linear scale. A log axis has no place for a
                    ' value at or below 0, so a segment that ends at one is left out.
                    If Logplot Then
                        If values(j) * shift > 0 And values(j + k) * shift > 0 Then
                            e.Graphics.DrawLine(pen, XW2P(ts + (res * j)), YW2P(values(j) * shift), XW2P(ts + (res * (j + k))), YW2P(values(j + k) * shift))
                        End If
                    Else
                        e.Graphics.DrawLine(pen, XW2P(ts + (res * j)), YW2P(values(j) + shift), XW2P(ts + (res * (j + k))), YW2P(values(j + k) + shift))
                    End If
                    j += k
                Loop
            Next
        End If

        If cs Then
            pen.Color = Color.Black
            pen.Width = 1
            Dim cursorPx As Integer = XW2P(cx)
            Dim cursorPy As Integer = YW2P(cy)
            ' A 31-pixel square centred on the cursor, with four arms running from its edges to 5
            ' pixels from the centre, leaving the centre open.
            e.Graphics.DrawRectangle(pen, cursorPx - 15, cursorPy - 15, 31, 31)
            e.Graphics.DrawLine(pen, cursorPx - 15, cursorPy, cursorPx - 5, cursorPy)
            e.Graphics.DrawLine(pen, cursorPx + 15, cursorPy, cursorPx + 5, cursorPy)
            e.Graphics.DrawLine(pen, cursorPx, cursorPy - 15, cursorPx, cursorPy - 5)
            e.Graphics.DrawLine(pen, cursorPx, cursorPy + 15, cursorPx, cursorPy + 5)
        End If

        ' The margins are painted white after the curves, grid and cursor, so anything converted
        ' to pixels outside the frame is hidden. This is what lets out-of-range ticks and curve
        ' parts be drawn without clipping.
        e.Graphics.FillRectangle(Brushes.White, 0, 0, Width, ofstY1)
        e.Graphics.FillRectangle(Brushes.White, 0, Height - ofstY2, Width, Height)
        e.Graphics.FillRectangle(Brushes.White, 0, 0, ofstX1, Height)
        e.Graphics.FillRectangle(Brushes.White, Width - ofstX2, 0, Width, Height)

        pen.Color = Color.Black
        pen.Width = framewidth
        e.Graphics.DrawRectangle(pen, ofstX1, ofstY1, Width - ofstX1 - ofstX2, Height - ofstY1 - ofstY2)
        pen.Dispose()
        SF2 = e.Graphics.MeasureString(title, My.Settings.Graph_TFont, 1000, sf)
        ' Centred horizontally on the control and vertically within the top margin.
        e.Graphics.DrawString(title, My.Settings.Graph_TFont, Brushes.Black, (Width - SF2.Width) / 2, (ofstY1 - SF2.Height) / 2)
        SF2 = e.Graphics.MeasureString(xtitle, My.Settings.Graph_XFont, 1000, sf)
        ' (Width+ofstX1-ofstX2)/2 is the centre of the plot area rather than of the control, and
        ' the text sits 3 pixels above the bottom edge.
        e.Graphics.DrawString(xtitle, My.Settings.Graph_XFont, Brushes.Black, (Width + ofstX1 - ofstX2 - SF2.Width) / 2, Height - SF2.Height - 3)
        Dim dum As String
        For i = 1 To xTP.GetUpperBound(0)
            dum = CType(xTP(i, 0), String)
            xp = XW2P(xTP(i, 0))
            SF2 = e.Graphics.MeasureString(dum, My.Settings.Graph_LFont, 1000, sf)
            ' A centred label that would run past the right edge is right-aligned to its tick. One
            ' that would start left of the frame is left-aligned to it.
            If xp + SF2.Width / 2 > Width Then
                e.Graphics.DrawString(dum, My.Settings.Graph_LFont, Brushes.Black, xp - SF2.Width, Height - ofstY2 + SF2.Height / 2 - 5)
            ElseIf xp - SF2.Width / 2 < ofstX1 Then
                e.Graphics.DrawString(dum, My.Settings.Graph_LFont, Brushes.Black, xp, Height - ofstY2 + SF2.Height / 2 - 5)
            Else
                e.Graphics.DrawString(dum, My.Settings.Graph_LFont, Brushes.Black, xp - SF2.Width / 2, Height - ofstY2 + SF2.Height / 2 - 5)
            End If
        Next
        Dim yw As Integer = 0
        For i = 1 To yTP.GetUpperBound(0)
            dum = CType(yTP(i, 0), String)
            yp = YW2P(yTP(i, 0))
            SF2 = e.Graphics.MeasureString(dum, My.Settings.Graph_LFont, 1000, sf)
            ' yw keeps the widest y label so the rotated y title can be placed clear of all
            ' labels.
            If SF2.Width > yw Then yw = SF2.Width
            e.Graphics.DrawString(dum, My.Settings.Graph_LFont, Brushes.Black, ofstX1 - SF2.Width - 2, yp - SF2.Height / 2)
        Next
        e.Graphics.RotateTransform(-90)
        SF2 = e.Graphics.MeasureString(ytitle, My.Settings.Graph_YFont, 1000, sf)
        ' After rotating by -90°, a point (x′, y′) lands at device (y′, -x′). So -(Height+w)/2
        ' centres the text vertically, and the second coordinate is the horizontal position left
        ' of the widest label.
        e.Graphics.DrawString(ytitle, My.Settings.Graph_YFont, Brushes.Black, -(Height + SF2.Width) / 2, ofstX1 - yw - SF2.Height - 3)
        ' Undoes the rotation so the Graphics transform is left as it was found.
        e.Graphics.RotateTransform(90)
        sf.Dispose()
    End Sub

End Class
