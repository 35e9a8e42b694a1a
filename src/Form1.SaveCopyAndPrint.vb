' Saves one data set's n and k series to a Shift_JIS text file, copies the selected tab's series
' to the clipboard as text or its graph as a bitmap, and prints or previews a graph page. Every
' exported row takes its x value as fMin + res * I, so each row lines up with array index I. Print
' and Preview build a landscape PrintDocument drawn by pd_PrintPage and show a page-setup dialog
' before anything is printed or previewed. The clipboard handlers need a selected TreeView1 node
' whose Tag is an index into Data, and TabControl1's index picks the series or the graph entry.
Option Strict On
Option Explicit On
Imports System.IO
Imports System.Text
Imports System.Globalization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the data set at index datano in Data: optional prefixed header lines, then one
    ''' comma-separated frequency,n,k row per element of n.
    ''' </summary>
    Private Sub NKFileSave(ByVal filename As String, ByVal datano As Integer)
        Dim enc As Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        Try
            ' False makes the writer replace any existing file rather than append to it.
            Using filewrite As New System.IO.StreamWriter(filename, False, enc)

                ' Each header line gets the File_SHeader prefix so it is set apart from the
                ' numeric rows.
                If My.Settings.File_Comment = True Then
                    Dim SR As New StringReader(Data(datano).NKData.header)
                    ' Peek returns -1 at the end of the header, so an empty header writes no
                    ' lines.
                    Do While SR.Peek > -1
                        filewrite.Write(My.Settings.File_SHeader & SR.ReadLine() & System.Environment.NewLine)
                    Loop
                    SR.Close()
                End If

                ' k is read at the same indices as n, so k must hold at least as many elements as
                ' n.
                For I As Integer = 0 To Data(datano).NKData.n.GetUpperBound(0)
                    ' Rows are frequency,n,k with frequency = fMin + res * I. For example, fMin
                    ' 0.1 and res 0.01 give 0.13 at I = 3. Numbers take a decimal point in every
                    ' locale, as the comma parts the columns.
                    filewrite.Write((Data(datano).NKData.fMin + Data(datano).NKData.res * I).ToString(CultureInfo.InvariantCulture) & "," & Data(datano).NKData.n(I).ToString(CultureInfo.InvariantCulture) _
                        & "," & Data(datano).NKData.k(I).ToString(CultureInfo.InvariantCulture) & System.Environment.NewLine)
                Next

            End Using
        Catch ex As Exception
            ' Every failure, including failing to open the file, ends here with one message and is
            ' not rethrown, so the caller cannot tell that the save failed.
            MsgBox("Can not Write File " & filename, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Tab indexes 0 to 5 pick intensity, sbs, phase, abs, n and k. Any other index leaves the text
    ''' empty, and the clipboard is then given an empty string.
    ''' </summary>
    Private Sub Clipboard_CSVCopy(ByVal sender As Object, ByVal e As System.EventArgs) Handles Context1CopyData.Click, ToolStripCopyData.Click
        Cursor.Current = Cursors.WaitCursor

        ' Needs a selected node; its Tag is converted to the index into Data.
        Dim T As Integer = CInt(TreeView1.SelectedNode.Tag)

        Dim I As Integer
        Dim ClipBoard_Text As String = ""
        Select Case TabControl1.SelectedIndex
            Case 0 'time domain
                For I = 0 To Data(T).TDData.intensity.GetUpperBound(0)
                    ' The & operator ranks below + and *, so the x value is computed first. tMin 0
                    ' and res 0.5 give 1 at I = 2. Unlike the file rows, the numbers follow the
                    ' current culture and may use a decimal comma; the tab keeps the columns
                    ' apart.
                    ClipBoard_Text &= Data(T).TDData.tMin + Data(T).TDData.res * I & ControlChars.Tab & Data(T).TDData.intensity(I) & System.Environment.NewLine
                Next

            Case 1
                For I = 0 To Data(T).FTData.sbs.GetUpperBound(0)
                    ClipBoard_Text &= Data(T).FTData.fMin + Data(T).FTData.res * I & ControlChars.Tab & Data(T).FTData.sbs(I) & System.Environment.NewLine
                Next

            Case 2
                For I = 0 To Data(T).FTData.phase.GetUpperBound(0)
                    ClipBoard_Text &= Data(T).FTData.fMin + Data(T).FTData.res * I & ControlChars.Tab & Data(T).FTData.phase(I) & System.Environment.NewLine
                Next

            Case 3
                For I = 0 To Data(T).ABData.abs.GetUpperBound(0)
                    ClipBoard_Text &= Data(T).ABData.fMin + Data(T).ABData.res * I & ControlChars.Tab & Data(T).ABData.abs(I) & System.Environment.NewLine
                Next

            Case 4
                For I = 0 To Data(T).NKData.n.GetUpperBound(0)
                    ClipBoard_Text &= Data(T).NKData.fMin + Data(T).NKData.res * I & ControlChars.Tab & Data(T).NKData.n(I) & System.Environment.NewLine
                Next

            Case 5
                For I = 0 To Data(T).NKData.k.GetUpperBound(0)
                    ClipBoard_Text &= Data(T).NKData.fMin + Data(T).NKData.res * I & ControlChars.Tab & Data(T).NKData.k(I) & System.Environment.NewLine
                Next

        End Select

        ' Clearing first drops any earlier clipboard content and its formats before the text is
        ' set.
        Clipboard.Clear()
        Clipboard.SetData(DataFormats.Text, ClipBoard_Text)

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub ClipBoard_GraphCopy(ByVal sender As Object, ByVal e As System.EventArgs) Handles Context2CopyImage.Click, ToolStripCopyImage.Click
        Cursor.Current = Cursors.WaitCursor

        ' The bitmap matches the graph control's size, and graph is indexed by the same tab index
        ' as the series above.
        Dim image As New Bitmap(graph(TabControl1.SelectedIndex).Width, graph(TabControl1.SelectedIndex).Height)
        graph(TabControl1.SelectedIndex).DrawToBitmap(image, graph(TabControl1.SelectedIndex).ClientRectangle)
        ' The clipboard keeps the bitmap itself (Mono hands it on only when asked), so it is not
        ' disposed here.
        Clipboard.SetData(DataFormats.Bitmap, image)

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Print(ByVal sender As Object, ByVal e As System.EventArgs) Handles Context2PrintImage.Click, TSButtonPrint.Click, ToolStripPrint.Click
        Dim pd As New System.Drawing.Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        pd.DefaultPageSettings.Landscape = True
        Dim psd As New System.Windows.Forms.PageSetupDialog()
        psd.Document = pd
        ' Margins are in hundredths of an inch, so 50 is half an inch.
        psd.PageSettings.Margins = New Drawing.Printing.Margins(50, 50, 50, 50)

        If RegionInfo.CurrentRegion.IsMetric = True Then
            With psd.PageSettings.Margins
                ' In metric regions each margin is scaled before the dialog opens; 50 becomes
                ' CInt(127.0) = 127.
                .Top = CInt(.Top * 2.54)
                .Bottom = CInt(.Bottom * 2.54)
                .Left = CInt(.Left * 2.54)
                .Right = CInt(.Right * 2.54)
            End With
        End If

        ' On OK, printing uses the margins as the dialog left them, and pd_PrintPage draws each
        ' page.
        If psd.ShowDialog() = DialogResult.OK Then
            pd.Print()
        Else
            If RegionInfo.CurrentRegion.IsMetric = True Then
                With psd.PageSettings.Margins
                    ' On cancel, the scaling is undone: 127 / 2.54 = 50.
                    .Top = CInt(.Top / 2.54)
                    .Bottom = CInt(.Bottom / 2.54)
                    .Left = CInt(.Left / 2.54)
                    .Right = CInt(.Right / 2.54)
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up the page the same way as Print but shows the pages in a preview window instead of
    ''' printing them.
    ''' </summary>
    Private Sub Preview(ByVal sender As Object, ByVal e As System.EventArgs) Handles Context2PrintPreview.Click, ToolStripPreview.Click
        Dim pd As New System.Drawing.Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        pd.DefaultPageSettings.Landscape = True
        Dim psd As New System.Windows.Forms.PageSetupDialog()
        psd.Document = pd
        psd.PageSettings.Margins = New Drawing.Printing.Margins(50, 50, 50, 50)

        If RegionInfo.CurrentRegion.IsMetric = True Then
            With psd.PageSettings.Margins
                .Top = CInt(.Top * 2.54)
                .Bottom = CInt(.Bottom * 2.54)
                .Left = CInt(.Left * 2.54)
                .Right = CInt(.Right * 2.54)
            End With
        End If

        If psd.ShowDialog() = DialogResult.OK Then
            ' Mono's preview sizes each page from the paper alone and ignores Landscape; an upright
            ' paper of the turned size previews the page as it prints.
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso pd.DefaultPageSettings.Landscape Then
                With pd.DefaultPageSettings
                    ' The paper keeps its name and swaps its sides: a portrait sheet 850 wide and
                    ' 1100 tall becomes one 1100 wide and 850 tall.
                    .PaperSize = New Drawing.Printing.PaperSize(.PaperSize.PaperName, .PaperSize.Height, .PaperSize.Width)
                    .Landscape = False
                End With
            End If
            Dim pvdlg As New System.Windows.Forms.PrintPreviewDialog()
            pvdlg.Document = pd
            pvdlg.ShowDialog()
            ' ShowDialog is modal, so the preview window is disposed only after the user closes
            ' it.
            pvdlg.Dispose()
        Else
            If RegionInfo.CurrentRegion.IsMetric = True Then
                With psd.PageSettings.Margins
                    ' Cancelling undoes the metric scaling exactly as Print does.
                    .Top = CInt(.Top / 2.54)
                    .Bottom = CInt(.Bottom / 2.54)
                    .Left = CInt(.Left / 2.54)
                    .Right = CInt(.Right / 2.54)
                End With
            End If
        End If
    End Sub

End Class
