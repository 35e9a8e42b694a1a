' Reads and writes the form's data sets as delimited text. TDDFileLoad and FTFileLoad each call
' Filelinesize first to size their arrays, then parse one row per data line, tracking extremes and
' collecting header text; a returned header of "!Error!" is the failure signal that callers test.
' OpenFT passes user-chosen files through FTFileLoad, appends each success to Data, both plot
' orders and the tree, then resets graph 2 to the last file's range. SaveButton_Click picks a
' writer by the selected tab, and each writer rebuilds its axis column from the stored minimum and
' step.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


''' <summary>
''' Parses a time-domain file into a TDD: one intensity per data row, the time range, the sample
''' step, and the extreme intensities with their row indices. Columns come from the 1-based settings
''' File_Lsig and File_Ltime. Lines whose first character matches the first character of
''' File_LHeader are collected as header text instead. Any failure shows a message box and returns a
''' TDD whose header is "!Error!".
''' </summary>
Private Function TDDFileLoad(ByVal filename As String) As TDD
    Dim linesize As Integer
    Dim line_buf As String
    Dim max_val As Double
    Dim min_val As Double
    Dim max_no As Integer
    Dim min_no As Integer

    ' The row estimate averages 10 lines after skipping 20. A zero result means the sizing read
    ' failed. The array has one more element than the estimate, because New Double(n) has upper
    ' bound n.
    linesize = Filelinesize(filename, 20, 10)

    TDDFileLoad.intensity = New Double(linesize) {}
    TDDFileLoad.header = ""

    If linesize = 0 Then
        TDDFileLoad.header = "!Error!"
        Exit Function
    End If

    Dim fileline As Integer = 0
    Dim separator As String = ","
    ' linedata is declared outside the loop, so after the last row it still holds that row's
    ' fields, which the tMax calculation below reads. Header lines never overwrite it.
    Dim linedata(1) As String

    Try
        ' Reading stops when Peek returns -1 at the end of the stream. Empty lines are skipped and
        ' count as neither data nor header.
        Dim reader As New System.IO.StreamReader(filename, System.Text.Encoding.GetEncoding(932))
        Using reader
            While reader.Peek() > -1
                line_buf = reader.ReadLine()
                If line_buf.Length > 0 Then
                    If line_buf.Substring(0, 1) <> My.Settings.File_LHeader.Substring(0, 1) Then
                        ' The separator is chosen again for each line, taking the first of comma,
                        ' tab or space that is found. A line holding none of them ends the load
                        ' with an error.
                        If line_buf.IndexOf(",") >= 0 Then
                            separator = ","
                        ElseIf line_buf.IndexOf(vbTab) >= 0 Then
                            separator = vbTab
                        ElseIf line_buf.IndexOf(" ") >= 0 Then
                            separator = " "
                        Else
                            MsgBox("File Type Error" + filename, MsgBoxStyle.OkOnly, "Error")
                            TDDFileLoad.header = "!Error!"
                            Exit Function
                        End If
                        linedata = Split(line_buf, separator)
                        ' The field string is converted to Double on assignment, so a missing
                        ' column or a non-numeric field throws and lands in the general catch as a
                        ' format error. A file with more data rows than the estimate allows runs
                        ' the index past the array and is reported the same way.
                        TDDFileLoad.intensity(fileline) = linedata(My.Settings.File_Lsig - 1)
                        ' The first data row sets tMin and seeds both extremes; later rows only
                        ' move them.
                        If fileline = 0 Then
                            Select Case My.Settings.File_timeunit
                                Case 0 'time(fs)
                                    TDDFileLoad.tMin = linedata(My.Settings.File_Ltime - 1)
                                Case 1 'time(ps)
                                    TDDFileLoad.tMin = (linedata(My.Settings.File_Ltime - 1)) * 10 ^ (-3)
                                Case 2 'length(um)
                                    TDDFileLoad.tMin = linedata(My.Settings.File_Ltime - 1) * 2 * 10 ^ (-3) / VC
                                Case 3 'length(mm)
                                    TDDFileLoad.tMin = linedata(My.Settings.File_Ltime - 1) * 4 * 10 ^ (-3) / VC
                                Case 4
                                    ' VC, 0.299792458, is the speed of light in mm/ps (equal to um/fs).
                                    ' A stage position in mm times 2/c becomes a delay in ps.
                                    ' Example: 0.3 mm * 2 / 0.2998 = 2.001. Cases 3 and 5 use 4
                                    ' instead of 2, and cases 2 and 3 add the 10^-3 scale.
                                    TDDFileLoad.tMin = linedata(My.Settings.File_Ltime - 1) * 2 / VC
                                Case 5
                                    TDDFileLoad.tMin = linedata(My.Settings.File_Ltime - 1) * 4 / VC
                            End Select
                            max_val = linedata(My.Settings.File_Lsig - 1)
                            max_no = 0
                            min_val = linedata(My.Settings.File_Lsig - 1)
                            min_no = 0
                        Else
                            ' Because of the ElseIf, a row moves either the maximum or the
                            ' minimum, never both; this is enough since both start at the first
                            ' row's value. Ties keep the earlier row index.
                            If linedata(My.Settings.File_Lsig - 1) > max_val Then
                                max_val = linedata(My.Settings.File_Lsig - 1)
                                max_no = fileline
                            ElseIf linedata(My.Settings.File_Lsig - 1) < min_val Then
                                min_val = linedata(My.Settings.File_Lsig - 1)
                                min_no = fileline
                            End If
                        End If
                        fileline = fileline + 1
                    Else
                        ' The first character, the header marker, is dropped before the line is
                        ' kept.
                        TDDFileLoad.header = TDDFileLoad.header & line_buf.Substring(1) & Environment.NewLine
                    End If
                End If
            End While
        End Using
    Catch reader_ex As System.IO.FileNotFoundException
        MsgBox("File " + filename + " is not exist", MsgBoxStyle.OkOnly, "Error")
        TDDFileLoad.header = "!Error!"
        Exit Function
    Catch reader_ex As System.UnauthorizedAccessException
        MsgBox("Can not access" + filename, MsgBoxStyle.OkOnly, "Error")
        TDDFileLoad.header = "!Error!"
        Exit Function
    Catch ex As Exception
        MsgBox("File Format Error" + filename, MsgBoxStyle.OkOnly, "Error")
        TDDFileLoad.header = "!Error!"
        Exit Function
    End Try
    ' This Select must use the same unit case as the tMin conversion above, or the two ends of the
    ' range would be in different units.
    Select Case My.Settings.File_timeunit
        Case 0 'time(fs)
            TDDFileLoad.tMax = linedata(My.Settings.File_Ltime - 1)
        Case 1 'time(ps)
            TDDFileLoad.tMax = (linedata(My.Settings.File_Ltime - 1)) * 10 ^ (-3)
        Case 2 'length(um)
            TDDFileLoad.tMax = linedata(My.Settings.File_Ltime - 1) * 2 * 10 ^ (-3) / VC
        Case 3 'length(mm)
            TDDFileLoad.tMax = linedata(My.Settings.File_Ltime - 1) * 4 * 10 ^ (-3) / VC
        Case 4
            TDDFileLoad.tMax = linedata(My.Settings.File_Ltime - 1) * 2 / VC
        Case 5
            TDDFileLoad.tMax = linedata(My.Settings.File_Ltime - 1) * 4 / VC
    End Select
    ' Trims the oversized array to the rows actually read, so its upper bound becomes fileline -
    ' 1.
    ReDim Preserve TDDFileLoad.intensity(fileline - 1)
    TDDFileLoad.iMax = max_val
    TDDFileLoad.iMin = min_val
    TDDFileLoad.Maxpos = max_no
    TDDFileLoad.Minpos = min_no
    ' The step is the span divided by the number of intervals: tMin 0, tMax 10 and 101 rows give
    ' 10 / 100 = 0.1. Abs keeps the step non-negative even when the axis values fall down the
    ' file.
    TDDFileLoad.res = Math.Abs(TDDFileLoad.tMax - TDDFileLoad.tMin) / (fileline - 1)
    TDDFileLoad.iShift = 0
    ' The final header puts a summary of file name, time range and step above the collected
    ' comment lines.
    TDDFileLoad.header = "-Time Domain Data-" & Environment.NewLine _
        + "File : " & filename & Environment.NewLine _
        + "Time : " & TDDFileLoad.tMin & " - " & TDDFileLoad.tMax & Environment.NewLine _
        + "dt   : " & TDDFileLoad.res & Environment.NewLine & Environment.NewLine _
        + TDDFileLoad.header
End Function

''' <summary>
''' Lets the user pick one or more files and passes the whole selection to OpenFT; cancelling does
''' nothing.
''' </summary>
Private Sub OFTButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonOFT.Click, ToolStripOpenFT.Click
    Dim fileDialog As New System.Windows.Forms.OpenFileDialog()

    fileDialog.InitialDirectory = My.Settings.File_StartupPath
    fileDialog.Filter = "FT Data(*.txt;*.dat;*.csv)|*.txt;*.dat;*.csv|all files(*.*)|*.*"
    fileDialog.FilterIndex = 0
    fileDialog.Title = "Select Fourier Transform Data"
    fileDialog.RestoreDirectory = True
    fileDialog.CheckFileExists = True
    fileDialog.CheckPathExists = True
    fileDialog.Multiselect = True
    If fileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
        Call OpenFT(fileDialog.FileNames)
    End If
End Sub

''' <summary>
''' Loads each listed file with FTFileLoad and appends every success to Data, to plot orders 1 and
''' 2, and to the tree. Failed files are skipped here without a further message, because the loader
''' has already shown one. Only when at least one file loaded does it reset graph 2 and its axis box
''' to the last loaded file's frequency and phase ranges and switch to that tab.
''' </summary>
Private Sub OpenFT(ByVal Filelist() As String)
    Dim i As Integer
    Dim newaxis As Boolean = False

    Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
    ProgressBar1.Minimum = 0
    ' Maximum is the last index, so Value = i reaches it on the final file; a single file gives
    ' Maximum 0.
    ProgressBar1.Maximum = Filelist.GetUpperBound(0)
    ProgressBar1.Step = 1

    For i = 0 To Filelist.GetUpperBound(0)
        ProgressBar1.Value = i
        StatusLabel1.Text = "Opening " + Filelist(i)
        Dim newdata As FT

        newdata = FTFileLoad(Filelist(i))
        ' A header of "!Error!" is the only failure signal FTFileLoad returns.
        If newdata.header = "!Error!" Then
        Else
            ' Grows Data by one and fills the new last element. The index is re-read from
            ' GetUpperBound on each use, so it points at the entry just added.
            ReDim Preserve Data(Data.GetUpperBound(0) + 1)
            Data(Data.GetUpperBound(0)).fpath = Filelist(i)
            Data(Data.GetUpperBound(0)).FTData = newdata
            ' The colour index cycles through eight values, one step per new entry: entry 1 gets
            ' colour 0, entry 8 gets 7, and entry 9 wraps back to 0.
            Data(Data.GetUpperBound(0)).Color = (Data.GetUpperBound(0) - 1) Mod 8
            ' Each FT entry is appended to both plot orders 1 and 2, before the tree item, whose
            ' reference lists are built from plot order 1.
            ReDim Preserve Plotorder(1)(Plotorder(1).GetUpperBound(0) + 1)
            ReDim Preserve Plotorder(2)(Plotorder(2).GetUpperBound(0) + 1)
            Plotorder(1)(Plotorder(1).GetUpperBound(0)) = Data.GetUpperBound(0)
            Plotorder(2)(Plotorder(2).GetUpperBound(0)) = Data.GetUpperBound(0)
            TreeView_AddItem(Data.GetUpperBound(0), 1)
            newaxis = True
        End If
    Next i
    ProgressBar1.Value = 0
    StatusLabel1.Text = ""
    If newaxis = True Then
        ' The Y range uses pMin and pMax, the phase extremes, not the sbs ones.
        graph(2).WXmin = Data(Data.GetUpperBound(0)).FTData.fMin
        graph(2).WXmax = Data(Data.GetUpperBound(0)).FTData.fMax
        graph(2).WYmin = Data(Data.GetUpperBound(0)).FTData.pMin
        graph(2).WYmax = Data(Data.GetUpperBound(0)).FTData.pMax
        axisbox(2).Xmin = Data(Data.GetUpperBound(0)).FTData.fMin
        axisbox(2).Xmax = Data(Data.GetUpperBound(0)).FTData.fMax
        axisbox(2).Ymin = Data(Data.GetUpperBound(0)).FTData.pMin
        axisbox(2).Ymax = Data(Data.GetUpperBound(0)).FTData.pMax

        ' Each of the four AXLog(2, i) arrays grows by one, so the new axis limits can be stored
        ' in its last slot.
        For i = 0 To 3
            ReDim Preserve AXLog(2, i)(AXLog(2, i).GetUpperBound(0) + 1)
        Next

        AXLog(2, 0)(AXLog(2, 0).GetUpperBound(0)) = axisbox(2).Xmin
        AXLog(2, 1)(AXLog(2, 1).GetUpperBound(0)) = axisbox(2).Xmax
        AXLog(2, 2)(AXLog(2, 0).GetUpperBound(0)) = axisbox(2).Ymin
        AXLog(2, 3)(AXLog(2, 1).GetUpperBound(0)) = axisbox(2).Ymax


        TabControl1.SelectedTab = TabPage2
        ' The tab change and show-all handlers are called directly with Nothing arguments to
        ' redraw for the new data.
        TabControl1_Change(Nothing, Nothing)
        Show_all(Nothing, Nothing)

    End If
    Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

End Sub


''' <summary>
''' Parses a frequency-domain file into an FT with two value columns, sbs and phase, chosen by
''' File_Lpow and File_Lphase. The frequency column File_Lfreq is read only on the first and last
''' data rows. The loader tracks the extremes of both value columns and rejects the file with an
''' "!Error!" header if any sbs value is zero or negative.
''' </summary>
Private Function FTFileLoad(ByVal filename As String) As FT
    Dim linesize As Integer
    Dim line_buf As String
    Dim max_sbs As Double
    Dim max_phase As Double
    Dim min_sbs As Double
    Dim min_phase As Double

    ' Sizing averages only 2 lines after skipping 20.
    linesize = Filelinesize(filename, 20, 2)
    FTFileLoad.sbs = New Double(linesize) {}
    FTFileLoad.phase = New Double(linesize) {}
    FTFileLoad.header = ""
    FTFileLoad.res = 0

    If linesize = 0 Then
        FTFileLoad.header = "!Error!"
        Exit Function
    End If

    Dim fileline As Integer = 0
    Dim separator As String = ","
    Dim linedata(2) As String

    Try
        Dim reader As New System.IO.StreamReader(filename, System.Text.Encoding.GetEncoding(932))
        Using reader
            While reader.Peek() > -1
                line_buf = reader.ReadLine()
                If line_buf.Length > 0 Then
                    If line_buf.Substring(0, 1) <> My.Settings.File_LHeader.Substring(0, 1) Then
                        If line_buf.IndexOf(",") >= 0 Then
                            separator = ","
                        ElseIf line_buf.IndexOf(vbTab) >= 0 Then
                            separator = vbTab
                        ElseIf line_buf.IndexOf(" ") >= 0 Then
                            separator = " "
                        Else
                            MsgBox("File Type Error" + filename, MsgBoxStyle.OkOnly, "Error")
                            FTFileLoad.header = "!Error!"
                            Exit Function
                        End If

                        linedata = Split(line_buf, separator)
                        FTFileLoad.sbs(fileline) = linedata(My.Settings.File_Lpow - 1)
                        FTFileLoad.phase(fileline) = linedata(My.Settings.File_Lphase - 1)
                        If fileline = 0 Then
                            ' Frequencies are taken as written, with no unit conversion, unlike
                            ' the time column in TDDFileLoad.
                            FTFileLoad.fMin = linedata(My.Settings.File_Lfreq - 1)
                            max_sbs = linedata(My.Settings.File_Lpow - 1)
                            min_sbs = linedata(My.Settings.File_Lpow - 1)
                            max_phase = linedata(My.Settings.File_Lphase - 1)
                            min_phase = linedata(My.Settings.File_Lphase - 1)
                        Else
                            If linedata(My.Settings.File_Lpow - 1) > max_sbs Then
                                max_sbs = linedata(My.Settings.File_Lpow - 1)
                            ElseIf linedata(My.Settings.File_Lpow - 1) < min_sbs Then
                                min_sbs = linedata(My.Settings.File_Lpow - 1)
                            End If

                            If linedata(My.Settings.File_Lphase - 1) > max_phase Then
                                max_phase = linedata(My.Settings.File_Lphase - 1)
                            ElseIf linedata(My.Settings.File_Lphase - 1) < min_phase Then
                                min_phase = linedata(My.Settings.File_Lphase - 1)
                            End If

                        End If
                        fileline = fileline + 1
                    Else
                        ' Unlike in the time-domain loader, a header line keeps its marker
                        ' character and ends with a carriage return only.
                        FTFileLoad.header = FTFileLoad.header & line_buf & vbCr
                    End If
                End If
            End While
        End Using
    Catch reader_ex As System.IO.FileNotFoundException
        MsgBox("File " + filename + " is not exist", MsgBoxStyle.OkOnly, "Error")
        FTFileLoad.header = "!Error!"
        Exit Function
    Catch reader_ex As System.UnauthorizedAccessException
        MsgBox("Can not access" + filename, MsgBoxStyle.OkOnly, "Error")
        FTFileLoad.header = "!Error!"
        Exit Function
    Catch ex As Exception
        MsgBox("File Format Error" + filename, MsgBoxStyle.OkOnly, "Error")
        FTFileLoad.header = "!Error!"
        Exit Function
    End Try

    ' min_sbs holds the smallest sbs value read, so this rejects the whole file if any value is
    ' zero or below.
    If min_sbs <= 0 Then
        MsgBox("SBS data has value <=0" + filename, MsgBoxStyle.OkOnly, "Error")
        FTFileLoad.header = "!Error!"
        Exit Function
    End If
    ' fMax comes from the last data row, whose fields linedata still holds.
    FTFileLoad.fMax = linedata(My.Settings.File_Lfreq - 1)
    ReDim Preserve FTFileLoad.sbs(fileline - 1)
    ReDim Preserve FTFileLoad.phase(fileline - 1)
    FTFileLoad.sMax = max_sbs
    FTFileLoad.sMin = min_sbs
    FTFileLoad.pMax = max_phase
    FTFileLoad.pMin = min_phase
    ' There is no Abs here, so a file with falling frequencies gets a negative step. Frequencies
    ' from 0 to 5 over 501 rows give 5 / 500 = 0.01.
    FTFileLoad.res = (FTFileLoad.fMax - FTFileLoad.fMin) / (fileline - 1)
    FTFileLoad.sShift = 1
    FTFileLoad.pShift = 0
End Function


''' <summary>
''' Estimates how many lines a file holds, to size the loaders' arrays. It skips linestart lines,
''' averages the length of the next lineno lines, divides twice the file size by that average, and
''' adds 100. For example, a 50,000-byte file whose sampled lines average 25 characters gives 100 +
''' 2 * 50000 / 25 = 4100. The factor 2 and the added 100 leave room above the plain
''' size-over-length estimate, and the callers trim their arrays afterwards.
''' </summary>
Private Function Filelinesize(ByVal filename As String, ByVal linestart As Integer, ByVal lineno As Integer) As Integer
    Dim lineTotal As Integer
    Dim i As Integer
    Dim linedata As String

    Try
        Dim sr As New StreamReader(filename)
        Using sr
            For i = 0 To linestart - 1
                linedata = sr.ReadLine()
            Next
            For i = 0 To lineno - 1
                ' If the file ends before linestart + lineno lines, ReadLine returns Nothing and
                ' .Length throws. The catch then returns 0, which both loaders treat as an error.
                lineTotal = lineTotal + sr.ReadLine.Length
            Next
        End Using
    Catch ex As Exception
        MsgBox("File size error" + filename, MsgBoxStyle.OkOnly, "Error")
        Filelinesize = 0
        Exit Function
    End Try
    Filelinesize = 100 + CInt(2 * FileLen(filename) / (lineTotal / lineno))
End Function

''' <summary>
''' Saves the data set of the selected tree node in the form shown by the current tab. The node's
''' Tag is the Data index. The suggested file name is the node's text, or its parent's text when a
''' child node is selected, plus a suffix for the tab. The dialog opens in the folder the data was
''' loaded from.
''' </summary>
Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonSave.Click, ToolStripSave.Click, Context1Save.Click
    Dim fileDialog As New SaveFileDialog()
    Dim no As Integer = TreeView1.SelectedNode.Tag
    Dim FilePath As String = Path.GetDirectoryName(Data(no).fpath)
    Dim FileN As String
    Dim Title As String = ""

    If TreeView1.SelectedNode.Level = 0 Then
        FileN = TreeView1.SelectedNode.Text
    Else
        FileN = TreeView1.SelectedNode.Parent.Text
    End If
    ' Tabs 1 and 2 both save FT data, and tabs 4 and 5 both save n,k data. Any other index leaves
    ' the name and title empty, and the second Select then saves nothing.
    Select Case TabControl1.SelectedIndex
        Case 0 'TD
            fileDialog.FileName = FileN + "_TD.dat"
            Title = "Save Time Domain Data"
        Case 1, 2 'FT
            fileDialog.FileName = FileN + "_FT.dat"
            Title = "Save FT Data"
        Case 3 'ABS
            fileDialog.FileName = FileN + "_ABS.dat"
            Title = "Save Absorbance Data"
        Case 4, 5 'nk
            fileDialog.FileName = FileN + "_nk.dat"
            Title = "Save Refractive Index (n,k)"
    End Select
    fileDialog.InitialDirectory = FilePath + "\"

    fileDialog.Filter = "Data(*.txt;*.dat;*.csv)|*.txt;*.dat;*.csv|all files(*.*)|*.*"
    fileDialog.FilterIndex = 0
    fileDialog.Title = Title
    fileDialog.RestoreDirectory = True

    If fileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        Select Case TabControl1.SelectedIndex
            Case 0 'TD
                TDFileSave(fileDialog.FileName, no)
            Case 1, 2 'FT
                FTFileSave(fileDialog.FileName, no)
            Case 3 'ABS
                ABFileSave(fileDialog.FileName, no)
            Case 4, 5 'nk
                NKFileSave(fileDialog.FileName, no)
        End Select
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

    End If

End Sub
''' <summary>
''' Writes one data set's time-domain values as comma-separated lines of time and intensity,
''' replacing any existing file. A failure only shows a message.
''' </summary>
Private Sub TDFileSave(ByVal filename As String, ByVal datano As Integer)
    Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    Dim i As Integer


    Try
        ' The False argument makes the writer overwrite rather than append.
        Dim writer As New IO.StreamWriter(filename, False, enc)

        Using writer
            ' Header lines are written only when File_Comment is set, each prefixed with the
            ' output header character File_SHeader.
            If My.Settings.File_Comment Then
                Dim s As New IO.StringReader(Data(datano).TDData.header)
                While s.Peek() > -1
                    writer.Write(My.Settings.File_SHeader & s.ReadLine() & System.Environment.NewLine)
                End While
                s.Close()
            End If

            ' Numbers take a decimal point in every locale, as the comma parts the columns.
            For i = 0 To Data(datano).TDData.intensity.GetUpperBound(0)
                ' Times are rebuilt from tMin and the step rather than read from stored values:
                ' tMin 0, res 0.1 and i = 3 give 0.3.
                writer.Write((Data(datano).TDData.tMin + Data(datano).TDData.res * i).ToString(Globalization.CultureInfo.InvariantCulture) _
                    & "," _
                    & (Data(datano).TDData.intensity(i)).ToString(Globalization.CultureInfo.InvariantCulture) _
                    & System.Environment.NewLine)
            Next
        End Using
    Catch reader_ex As Exception
        MsgBox("Can not Write File " + filename, MsgBoxStyle.OkOnly, "Error")
    End Try

End Sub

''' <summary>
''' Uses the same layout as TDFileSave but with three columns: the frequency rebuilt as fMin + res *
''' i, then sbs and phase at the same index.
''' </summary>
Private Sub FTFileSave(ByVal filename As String, ByVal datano As Integer)
    Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    Dim i As Integer

    Try
        Dim writer As New IO.StreamWriter(filename, False, enc)

        Using writer
            If My.Settings.File_Comment Then
                Dim s As New IO.StringReader(Data(datano).FTData.header)
                While s.Peek() > -1
                    writer.Write(My.Settings.File_SHeader & s.ReadLine() & System.Environment.NewLine)
                End While
                s.Close()
            End If

            ' The loop follows the bounds of sbs, so phase must be at least as long; FTFileLoad
            ' trims both to the same row count.
            For i = 0 To Data(datano).FTData.sbs.GetUpperBound(0)
                writer.Write((Data(datano).FTData.fMin + Data(datano).FTData.res * i).ToString(Globalization.CultureInfo.InvariantCulture) _
                    & "," _
                    & (Data(datano).FTData.sbs(i)).ToString(Globalization.CultureInfo.InvariantCulture) _
                    & "," _
                    & (Data(datano).FTData.phase(i)).ToString(Globalization.CultureInfo.InvariantCulture) _
                    & System.Environment.NewLine)
            Next
        End Using
    Catch reader_ex As Exception
        MsgBox("Can not Write File " + filename, MsgBoxStyle.OkOnly, "Error")
    End Try


End Sub

''' <summary>
''' Uses the same layout again for absorbance: the frequency rebuilt from fMin and res, then the abs
''' value.
''' </summary>
Private Sub ABFileSave(ByVal filename As String, ByVal datano As Integer)
    Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    Dim i As Integer

    Try
        Dim writer As New IO.StreamWriter(filename, False, enc)

        Using writer
            If My.Settings.File_Comment Then
                Dim s As New IO.StringReader(Data(datano).ABData.header)
                While s.Peek() > -1
                    writer.Write(My.Settings.File_SHeader & s.ReadLine() & System.Environment.NewLine)
                End While
                s.Close()
            End If

            For i = 0 To Data(datano).ABData.abs.GetUpperBound(0)
                writer.Write((Data(datano).ABData.fMin + Data(datano).ABData.res * i).ToString(Globalization.CultureInfo.InvariantCulture) _
                    & "," _
                    & (Data(datano).ABData.abs(i)).ToString(Globalization.CultureInfo.InvariantCulture) _
                    & System.Environment.NewLine)
            Next
        End Using
    Catch reader_ex As Exception
        MsgBox("Can not Write File " + filename, MsgBoxStyle.OkOnly, "Error")
    End Try
End Sub

End Class
