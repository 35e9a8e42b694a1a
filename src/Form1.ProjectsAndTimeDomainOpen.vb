Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recolours the eight data icons (images 0 to 7 of ImageList2) so each shows a short zigzag
    ''' line in the matching NodeColor. Parameter_Set calls it after NodeColor is loaded, so the
    ''' icons follow the saved colours.
    ''' </summary>
    Private Sub MakeDataIcon()
        For i As Integer = 0 To 7
            Dim icon As Bitmap, g As Graphics, myPen As Pen
            icon = CType(ImageList2.Images(i), Bitmap)
            g = Graphics.FromImage(icon)
            myPen = New Pen(NodeColor(i))
            myPen.Width = 2
            ' The five points make a small zigzag trace drawn over the existing icon image, 2
            ' pixels wide in that icon's colour.
            Dim points() As Point = New Point() {New Point(0, 11), New Point(5, 5), New Point(8, 12), New Point(12, 8), New Point(15, 9)}

            g.DrawLines(myPen, points)
            ' The drawn bitmap is written back to the list so that the list holds the recoloured
            ' icon.
            ImageList2.Images(i) = icon
            g.Dispose()
            myPen.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Clears every loaded data set, plot order and axis log once the user confirms in Dialog4.
    ''' Cancel leaves everything as it was.
    ''' </summary>
    Private Sub NewProject(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonNPJ.Click, ToolStripMenuNewProject.Click
        Dialog4.StartPosition = FormStartPosition.Manual
        Dialog4.Left = Me.Left + (Me.Width - Dialog4.Width) \ 2
        Dialog4.Top = Me.Top + (Me.Height - Dialog4.Height) \ 2
        Dialog4.Owner = Me
        Dialog4.Title = "New Project"
        Dialog4.Dialog = "Reset data and Open New Project ?"
        Dialog4.ShowDialog()
        If Dialog4.DialogResult = DialogResult.OK Then
            ' Data keeps only slot 0. Loaded entries start at index 1, so an upper bound of 0
            ' means nothing is loaded.
            ReDim Data(0)
            For i As Integer = 0 To 5
                ' One plot order per data source (0 time signal through 5 k). Upper bound 0 means
                ' that graph plots nothing.
                ReDim Plotorder(i)(0)
            Next
            For i As Integer = 0 To 5
                For j As Integer = 0 To 3
                    ' AXLog holds, for each of the six graphs, four logs of axis limits (x min, x
                    ' max, y min, y max). The last entry of each log is the current limit.
                    ReDim AXLog(i, j)(0)
                Next
            Next

            TreeView1.Nodes.Clear()
            For i As Integer = 0 To 5
                ' With no data, the graphs and their axis and info panels are disabled until new
                ' data is loaded.
                graph(i).Enabled = False
                axisbox(i).Enabled = False
                infobox(i).Enabled = False
            Next
            'clear TabControl1_Change information 02/10/2007
            TabControl1_Change(Nothing, Nothing)

        End If
    End Sub

    Private Sub SaveProject(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonSPJ.Click, ToolStripMenuSaveProject.Click

        ' The project bundles references to the three arrays that make up the session.
        ' LoadFromBinaryFile restores them from the same structure.
        Dim project As Proj
        Dim path As String

        Cursor.Current = Cursors.WaitCursor

        project.Data = Data
        project.Plotorder = Plotorder
        project.AXLog = AXLog

        Dim opendialog As New SaveFileDialog
        opendialog.FileName = "Project.tds"
        opendialog.InitialDirectory = My.Settings.File_StartupPath
        opendialog.Filter = "TDS(*.tds)|*.tds|all files(*.*)|*.*"
        opendialog.FilterIndex = 0
        opendialog.Title = "Save TDS Project"
        opendialog.RestoreDirectory = True
        If opendialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            path = opendialog.FileName
            ' The file is written only when the dialog returns OK. SaveToBinaryFile reports its
            ' own errors, so nothing is checked here.
            SaveToBinaryFile(project, path)
        End If

        ' The wait cursor is restored whether or not a file was chosen.
        Cursor.Current = Cursors.Default


    End Sub

    Private Sub LoadProject(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonOPJ.Click, ToolStripMenuOpenProject.Click

        Dim openIt As Boolean = False
        ' An upper bound above 0 means at least one data set is loaded. Only then is the user
        ' asked to confirm replacing it.
        If Data.GetUpperBound(0) > 0 Then
            Dialog4.StartPosition = FormStartPosition.Manual
            Dialog4.Left = Me.Left + (Me.Width - Dialog4.Width) \ 2
            Dialog4.Top = Me.Top + (Me.Height - Dialog4.Height) \ 2
            Dialog4.Owner = Me
            Dialog4.Title = "Open Project"
            Dialog4.Dialog = "Reset data and Open Project ?"
            Dialog4.ShowDialog()
            If Dialog4.DialogResult = DialogResult.OK Then
                openIt = True
            End If
        Else
            ' Nothing is loaded, so there is nothing to lose and the file dialog opens directly.
            openIt = True
        End If

        If openIt = True Then

            Cursor.Current = Cursors.WaitCursor
            Dim path As String
            Dim opendialog As New OpenFileDialog
            opendialog.InitialDirectory = My.Settings.File_StartupPath
            opendialog.Filter = "TDS(*.tds)|*.tds|all files(*.*)|*.*"
            opendialog.FilterIndex = 0
            opendialog.Title = "Open TDS Project"
            opendialog.RestoreDirectory = True



            If opendialog.ShowDialog = Windows.Forms.DialogResult.OK Then


                path = opendialog.FileName
                LoadFromBinaryFile(path)
            End If

            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Reads a project file and rebuilds the whole session from it: data array, plot orders, axis
    ''' logs, tree view, comparison combo boxes and graph limits. Returns False, leaving the current
    ''' state untouched, if the file cannot be read or deserialised.
    ''' </summary>
    Public Function LoadFromBinaryFile(ByVal path As String) As Boolean
        Dim plist() As String
        Dim fs As FileStream = Nothing
        Dim project As New Proj

        Try

            'Open Binary file to read
            fs = New FileStream(path, FileMode.Open, FileAccess.Read)
            ' BinaryFormatter rebuilds the saved Proj structure. The binder set next restricts
            ' which types the stream may create.
            Dim formatter As New BinaryFormatter()
            ' The file may name only the project's own structures.
            formatter.Binder = New ProjBinder()

            'Deserialize the project from the file.
            project = CType(formatter.Deserialize(fs), Proj)

        Catch ex As FileNotFoundException
            ' Each failure shows a message and returns before any state is reset.
            MsgBox("File " & path & " is not exist", MsgBoxStyle.OkOnly, "Error")
            Return False
        Catch ex As UnauthorizedAccessException
            MsgBox("Can not access" & path, MsgBoxStyle.OkOnly, "Error")
            Return False
        Catch ex As Exception
            MsgBox("Can not open" & path, MsgBoxStyle.OkOnly, "Error")
            Return False
        Finally
            'Close the file.
            If fs IsNot Nothing Then fs.Close()
        End Try

        ' The loaded data is reset only once the file has been read, so a file that cannot be read
        ' leaves it as it was.
        ReDim Data(0)

        ' Plotorder is replaced from the project just below. It is cleared first so that
        ' TabControl1_Change runs against an empty session.
        For j As Integer = 0 To 5
            ReDim Plotorder(j)(0)
        Next

        TreeView1.Nodes.Clear()
        For i As Integer = 0 To 5
            graph(i).Enabled = False
            axisbox(i).Enabled = False
            infobox(i).Enabled = False
        Next

        'clear TabControl1_Change information 02/10/2007
        TabControl1_Change(Nothing, Nothing)

        ' The loaded arrays become the session's arrays. Entries keep the indexes they had when
        ' saved, which tree tags and plot orders refer to.
        Data = project.Data
        Plotorder = project.Plotorder
        AXLog = project.AXLog

        Dim intFiles As Integer
        ' Slot 0 is skipped because loaded entries start at index 1.
        For intFiles = 1 To Data.GetUpperBound(0)
            ' An entry with no part whose res is above 0 gets no tree node, but it keeps its slot
            ' so later indexes stay valid.
            If Data(intFiles).TDData.res > 0 Or Data(intFiles).FTData.res > 0 _
            Or Data(intFiles).ABData.res > 0 Or Data(intFiles).NKData.res > 0 Then
                Dim oNode, tdNode As TreeNode

                ' The node's image index and text colour both come from the entry's colour number
                ' (0 to 7), matching the icons MakeDataIcon draws.
                oNode = New TreeNode(Data(intFiles).name, Data(intFiles).Color, Data(intFiles).Color)
                oNode.ToolTipText = Data(intFiles).fpath
                oNode.ForeColor = NodeColor(Data(intFiles).Color)
                ' Tag holds the Data index so handlers for the node and its context menu can find
                ' the entry it stands for.
                oNode.Tag = intFiles
                oNode.ContextMenuStrip = ContextMenuStrip1
                TreeView1.Nodes.Add(oNode)

                ' NodeNo records the node's position among the top-level nodes, which is only
                ' known after it has been added.
                Data(intFiles).NodeNo = oNode.Index

                If Data(intFiles).TDData.res > 0 Then
                    ' Child nodes use image indexes 8 to 13, one per kind of result: time domain,
                    ' single beam, phase, absorbance, n and k.
                    tdNode = New TreeNode("Time Domain", 8, 8)
                    tdNode.Tag = intFiles
                    tdNode.ContextMenuStrip = ContextMenuStrip1
                    oNode.Nodes.Add(tdNode)

                End If
                If Data(intFiles).FTData.res > 0 Then
                    Dim sbNode As New TreeNode("Single Beam", 9, 9)
                    Dim phNode As New TreeNode("Phase", 10, 10)
                    sbNode.Tag = intFiles
                    phNode.Tag = intFiles
                    sbNode.ContextMenuStrip = ContextMenuStrip1
                    phNode.ContextMenuStrip = ContextMenuStrip1
                    oNode.Nodes.Add(sbNode)
                    oNode.Nodes.Add(phNode)

                End If
                If Data(intFiles).ABData.res > 0 Then
                    Dim abNode As New TreeNode("Absorbance", 11, 11)
                    abNode.Tag = intFiles
                    abNode.ContextMenuStrip = ContextMenuStrip1
                    oNode.Nodes.Add(abNode)
                End If
                If Data(intFiles).NKData.res > 0 Then
                    Dim nNode As New TreeNode("n", 12, 12)
                    Dim kNode As New TreeNode("k", 13, 13)
                    nNode.Tag = intFiles
                    kNode.Tag = intFiles
                    nNode.ContextMenuStrip = ContextMenuStrip1
                    kNode.ContextMenuStrip = ContextMenuStrip1
                    oNode.Nodes.Add(nNode)
                    oNode.Nodes.Add(kNode)
                End If
                oNode.Expand()
            End If
        Next
        ' Selects the first child of the top node, or the next visible node if that node has no
        ' children. This gives the tree a selection after loading.
        If TreeView1.TopNode IsNot Nothing Then
            If TreeView1.TopNode.FirstNode Is Nothing Then
                TreeView1.SelectedNode = TreeView1.TopNode.NextVisibleNode
            Else
                TreeView1.SelectedNode = TreeView1.TopNode.FirstNode
            End If
        End If

        ' plist gets one name per entry in the spectrum plot order (source 1), skipping slot 0.
        ' With an upper bound of 0, ReDim plist(-1) gives an empty array and the loop below does
        ' not run.
        ReDim plist(Plotorder(1).GetUpperBound(0) - 1)
        For intFiles = 0 To Plotorder(1).GetUpperBound(0) - 1
            plist(intFiles) = Data(Plotorder(1)(intFiles + 1)).name
        Next
        ' Both combo boxes are refilled with the same list of spectrum names, in plot order.
        ComboBox2.Items.Clear()
        ComboBox2.Items.AddRange(plist)
        ComboBox4.Items.Clear()
        ComboBox4.Items.AddRange(plist)

        'load private AXLog to graph
        For j As Integer = 0 To 5
            ' A log with upper bound 0 holds no saved limit, so that graph keeps its current
            ' limit. Otherwise the last entry is used. For example, a log of (0, 5, 8) sets the
            ' limit to 8.
            If AXLog(j, 0).GetUpperBound(0) > 0 Then
                axisbox(j).Xmin = AXLog(j, 0)(AXLog(j, 0).GetUpperBound(0))
                graph(j).WXmin = axisbox(j).Xmin
            End If
            If AXLog(j, 1).GetUpperBound(0) > 0 Then
                axisbox(j).Xmax = AXLog(j, 1)(AXLog(j, 1).GetUpperBound(0))
                graph(j).WXmax = axisbox(j).Xmax
            End If
            If AXLog(j, 2).GetUpperBound(0) > 0 Then
                axisbox(j).Ymin = AXLog(j, 2)(AXLog(j, 2).GetUpperBound(0))
                graph(j).WYmin = axisbox(j).Ymin
            End If
            If AXLog(j, 3).GetUpperBound(0) > 0 Then
                axisbox(j).Ymax = AXLog(j, 3)(AXLog(j, 3).GetUpperBound(0))
                graph(j).WYmax = axisbox(j).Ymax
            End If
            ' Each graph is redrawn with the restored limits even if none were changed.
            graph(j).Refresh()
        Next

        ' Called again now that the new data is in place, so the current tab reflects the loaded
        ' project.
        TabControl1_Change(Nothing, Nothing)

        Return True
    End Function

    ''' <summary>
    ''' FileMode.Create replaces an existing file of the same name. Any failure while opening or
    ''' serialising ends in a single error message.
    ''' </summary>
    Public Shared Sub SaveToBinaryFile(ByVal obj As Object, ByVal path As String)
        Try
            ' Open a file stream for writing; Using closes it also when Serialize fails.
            Using fs As New FileStream(path, FileMode.Create, FileAccess.Write)

                ' Construct a BinaryFormatter and use it to serialize the data to the stream.
                Dim formatter As New BinaryFormatter()


                formatter.Serialize(fs, obj)

            End Using

        Catch ex As Exception
            MsgBox("Can not open" & path, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub TreeView1_DragEnter(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DragEventArgs) Handles _
    TreeView1.DragEnter, TabPage1.DragEnter, TabPage2.DragEnter, TabPage3.DragEnter, TabPage4.DragEnter, TabPage5.DragEnter, TabPage6.DragEnter, TabPage7.DragEnter
        ' Only file drops are accepted, and as copies.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' The tree and the time-domain tab treat a dropped .tds file as a project. Any other drop is
    ''' loaded as time-domain data.
    ''' </summary>
    Private Sub TreeView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragDrop, TabPage1.DragDrop
        Dim FilesList() As String
        FilesList = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' Only the first file's extension is checked, and the comparison is case-sensitive, so
        ' only ".tds" and ".TDS" count as projects. In any other case the whole list goes to
        ' OpenTDD.
        If System.IO.Path.GetExtension(FilesList(0)) = ".tds" Or System.IO.Path.GetExtension(FilesList(0)) = ".TDS" Then
            LoadDroppedProject(FilesList(0))
        Else
            OpenTDD(FilesList)
        End If
    End Sub

    Private Sub TabPage2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TabPage2.DragDrop, TabPage3.DragDrop
        Dim FilesList() As String
        FilesList = CType(e.Data.GetData(DataFormats.FileDrop), String())
        If System.IO.Path.GetExtension(FilesList(0)) = ".tds" Or System.IO.Path.GetExtension(FilesList(0)) = ".TDS" Then
            LoadDroppedProject(FilesList(0))
        Else
            ' The single-beam and phase tabs load dropped non-project files as spectra through
            ' OpenFT.
            OpenFT(FilesList)
        End If
    End Sub

    Private Sub TabPage4_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TabPage4.DragDrop, TabPage5.DragDrop, TabPage6.DragDrop, TabPage7.DragDrop
        Dim FilesList() As String
        FilesList = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' The remaining tabs accept only project files. Other dropped files are ignored.
        If System.IO.Path.GetExtension(FilesList(0)) = ".tds" Or System.IO.Path.GetExtension(FilesList(0)) = ".TDS" Then
            LoadDroppedProject(FilesList(0))
        End If
    End Sub

    ''' <summary>
    ''' A dropped project replaces the loaded data, so it asks first when data is loaded, as Open
    ''' Project does.
    ''' </summary>
    Private Sub LoadDroppedProject(ByVal path As String)
        If Data.GetUpperBound(0) > 0 Then
            Dialog4.StartPosition = FormStartPosition.Manual
            Dialog4.Left = Me.Left + (Me.Width - Dialog4.Width) \ 2
            Dialog4.Top = Me.Top + (Me.Height - Dialog4.Height) \ 2
            Dialog4.Owner = Me
            Dialog4.Title = "Open Project"
            Dialog4.Dialog = "Reset data and Open Project ?"
            ' Any result other than OK abandons the drop and leaves the loaded data unchanged.
            If Dialog4.ShowDialog() <> DialogResult.OK Then Exit Sub
        End If
        LoadFromBinaryFile(path)
    End Sub

    ''' <summary>
    ''' Lets the user pick one or more time-domain text files and hands them all to OpenTDD.
    ''' </summary>
    Private Sub OTDButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSButtonOTD.Click, ToolStripOpenTDD.Click
        Dim opendialog As New OpenFileDialog

        opendialog.InitialDirectory = My.Settings.File_StartupPath
        opendialog.Filter = "Time Domain Data(*.txt;*.dat;*.csv)|*.txt;*.dat;*.csv|all files(*.*)|*.*"
        opendialog.FilterIndex = 0
        opendialog.Title = "Open Time Domain Data"
        opendialog.RestoreDirectory = True
        opendialog.CheckFileExists = True
        opendialog.CheckPathExists = True
        opendialog.Multiselect = True

        If opendialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            OpenTDD(opendialog.FileNames)
        End If
    End Sub

    ''' <summary>
    ''' Loads time-domain files. Each file that loads successfully is appended to Data, added to the
    ''' tree and appended to the time-domain plot order. With averaging enabled, several files
    ''' instead become a single averaged entry.
    ''' </summary>
    Private Sub OpenTDD(ByVal Filelist() As String)
        Cursor.Current = Cursors.WaitCursor
        Dim result As DialogResult

        Dim anyAdded As Boolean = False
        ' An upper bound above 0 means two or more files. A single file skips the confirmation and
        ' progress dialogs.
        If (Filelist.GetUpperBound(0) > 0) Then
            If (My.Settings.MultiLoad_Diag) Then
                Dialog1.StartPosition = FormStartPosition.Manual
                Dialog1.Left = Me.Left + (Me.Width - Dialog1.Width) \ 2
                Dialog1.Top = Me.Top + (Me.Height - Dialog1.Height) \ 2
                Dialog1.Owner = Me
                Dialog1.ShowDialog()
                result = Dialog1.DialogResult
            End If

            ' When the confirmation dialog is not shown, result keeps its default value, so only
            ' the setting decides. When it is shown, only OK continues.
            If result = DialogResult.OK Or Not My.Settings.MultiLoad_Diag Then
                If My.Settings.MultiLoad_AVG = True Then
                    If (OpenAvgTDD(Filelist)) Then
                        ' OpenAvgTDD has already appended the new entry, so the last Data index is
                        ' the one added to the tree and to Plotorder(0).
                        TreeView_AddItem(Data.GetUpperBound(0), 0)
                        ReDim Preserve Plotorder(0)(Plotorder(0).GetUpperBound(0) + 1)
                        Plotorder(0)(Plotorder(0).GetUpperBound(0)) = Data.GetUpperBound(0)
                        anyAdded = True
                    End If
                Else
                    Using dialog As New WaitDialog
                        With dialog
                            .StartPosition = FormStartPosition.Manual
                            .Left = Me.Left + (Me.Width - dialog.Width) \ 2
                            .Top = Me.Top + (Me.Height - dialog.Height) \ 2
                            .Owner = Me
                            .MainMsg = "Loading TDD"
                            .ProgressMax = Filelist.GetUpperBound(0) + 1
                            .ProgressMin = 0
                            .ProgressStep = 1
                            .ProgressValue = 0
                            ' The form is disabled while the progress dialog runs. The DoEvents
                            ' calls keep the dialog painted and let its abort request be seen
                            ' between files.
                            Me.Enabled = False

                            .Show()
                            .SubMsg = "Processing........"

                            .ProgressMsg = ""

                            Application.DoEvents()



                            For i As Integer = 0 To Filelist.GetUpperBound(0)
                                .ProgressMsg = "File No. =" & (i + 1).ToString & "/" & (Filelist.GetUpperBound(0) + 1).ToString
                                Application.DoEvents()

                                .PerformStep()
                                ' A file that fails to load is skipped without adding anything,
                                ' and the loop goes on to the next file.
                                If (OpenSngTDD(Filelist(i))) Then
                                    TreeView_AddItem(Data.GetUpperBound(0), 0)
                                    ReDim Preserve Plotorder(0)(Plotorder(0).GetUpperBound(0) + 1)
                                    Plotorder(0)(Plotorder(0).GetUpperBound(0)) = Data.GetUpperBound(0)
                                    anyAdded = True
                                End If
                                ' Aborting stops after the current file. Files already loaded stay
                                ' loaded.
                                If (.IsAborting) Then
                                    Exit For
                                End If
                            Next

                            If (.DialogResult = DialogResult.Abort) Then
                                .SubMsg = "Aborting process"

                            Else
                                .SubMsg = "Process Completed"
                                .ProgressMsg = ""
                            End If

                            Application.DoEvents()

                            Me.Activate()
                            .Close()

                            Me.Enabled = True
                        End With
                    End Using
                End If
            End If
        Else
            If OpenSngTDD(Filelist(0)) Then
                TreeView_AddItem(Data.GetUpperBound(0), 0)
                ReDim Preserve Plotorder(0)(Plotorder(0).GetUpperBound(0) + 1)
                Plotorder(0)(Plotorder(0).GetUpperBound(0)) = Data.GetUpperBound(0)
                anyAdded = True
            End If
        End If
        ' The view switches to the time-domain tab only if at least one entry was added.
        If anyAdded = True Then
            TabControl1.SelectedTab = TabPage1
            TabControl1_Change(Nothing, Nothing)
            Show_all(Nothing, Nothing)

        End If



        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Appends one time-domain file as a new Data entry. TDDFileLoad marks a failed read with the
    ''' header "!Error!", in which case nothing is appended and the result is False.
    ''' </summary>
    Private Function OpenSngTDD(ByVal filename As String) As Boolean

        Dim TDD As TDD
        TDD = TDDFileLoad(filename)
        If TDD.header = "!Error!" Then
            Return False
        Else
            ReDim Preserve Data(Data.GetUpperBound(0) + 1)
            Data(Data.GetUpperBound(0)).fpath = filename
            Data(Data.GetUpperBound(0)).TDData = TDD
            ' Colours cycle through the eight slots by index. For example, entry 1 gets colour 0,
            ' entry 8 gets 7 and entry 9 wraps back to 0.
            Data(Data.GetUpperBound(0)).Color = (Data.GetUpperBound(0) - 1) Mod 8
            Return True
        End If
    End Function

    ''' <summary>
    ''' Sums all readable files with the same sample count and resolution as the first good one,
    ''' then divides by the number summed and appends the result as one Data entry.
    ''' </summary>
    Private Function OpenAvgTDD(ByVal Filelist() As String) As Boolean

        Dim pos As Integer, fname As String
        Dim p0 As Single
        Dim TDD, TDD_Avg As New TDD
        Dim BoolNoError As Boolean = False
        Dim SNo As Integer

        Using dialog As New WaitDialog
            With dialog
                .StartPosition = FormStartPosition.Manual
                .Left = Me.Left + (Me.Width - dialog.Width) \ 2
                .Top = Me.Top + (Me.Height - dialog.Height) \ 2
                .Owner = Me
                .MainMsg = "Loading TDD"
                .ProgressMax = Filelist.GetUpperBound(0) + 1
                .ProgressMin = 0
                .ProgressStep = 1
                .ProgressValue = 0
                Me.Enabled = False

                .Show()
                .SubMsg = "Processing........"

                .ProgressMsg = ""

                Application.DoEvents()

                SNo = 0
                For AverageCount As Integer = 0 To Filelist.GetUpperBound(0)
                    .ProgressMsg = "File No. =" & (SNo + 1).ToString & "/" & (Filelist.GetUpperBound(0) + 1).ToString
                    Application.DoEvents()

                    .PerformStep()
                    fname = Filelist(AverageCount)
                    TDD = TDDFileLoad(fname)
                    If Not TDD.header = "!Error!" Then
                        BoolNoError = True
                        ' The first file that loads becomes the base. p0 is its maximum or minimum
                        ' position, depending on MultiLoad_APPH, and it is the target for aligning
                        ' later files.
                        If SNo = 0 Then
                            TDD_Avg = TDD

                            If My.Settings.MultiLoad_APPH = True Then
                                p0 = TDD_Avg.Maxpos
                            Else
                                p0 = TDD_Avg.Minpos
                            End If
                            pos = TDD.intensity.GetUpperBound(0)

                        Else
                            ' A file whose length or resolution differs from the base is reported
                            ' and not counted. The decrement below cancels the increment that
                            ' follows.
                            If TDD.intensity.GetUpperBound(0) = pos And TDD.res = TDD_Avg.res Then
                                If My.Settings.MultiLoad_APP = True And My.Settings.MultiLoad_APPH = True Then
                                    ' With alignment on, each file is shifted so that its peak
                                    ' lands on p0. For example, p0 100 and Maxpos 97 shift by 3: i
                                    ' runs 0 to 996 into slots 3 to 999, and the last three
                                    ' samples fall off the end.
                                    If p0 - TDD.Maxpos >= 0 Then
                                        For i As Integer = 0 To TDD.intensity.GetUpperBound(0) - p0 + TDD.Maxpos
                                            TDD_Avg.intensity(i + p0 - TDD.Maxpos) += TDD.intensity(i)
                                        Next
                                    Else
                                        ' A negative shift, for example Maxpos 103 with p0 100,
                                        ' starts at i = 3 so that slot i - 3 begins at 0, and the
                                        ' whole tail fits.
                                        For i As Integer = TDD.Maxpos - p0 To TDD.intensity.GetUpperBound(0)
                                            TDD_Avg.intensity(i + p0 - TDD.Maxpos) += TDD.intensity(i)
                                        Next
                                    End If

                                ElseIf My.Settings.MultiLoad_APP = True And My.Settings.MultiLoad_APPH = False Then
                                    ' Same alignment as above, but on the minimum position when
                                    ' MultiLoad_APPH is off.
                                    If p0 - TDD.Minpos >= 0 Then
                                        For i As Integer = 0 To TDD.intensity.GetUpperBound(0) - p0 + TDD.Minpos
                                            TDD_Avg.intensity(i + p0 - TDD.Minpos) += TDD.intensity(i)
                                        Next
                                    Else
                                        For i As Integer = TDD.Minpos - p0 To TDD.intensity.GetUpperBound(0)
                                            TDD_Avg.intensity(i + p0 - TDD.Minpos) += TDD.intensity(i)
                                        Next
                                    End If
                                Else
                                    ' Without alignment, samples are added index by index.
                                    For i As Integer = 0 To TDD.intensity.GetUpperBound(0)
                                        TDD_Avg.intensity(i) += TDD.intensity(i)
                                    Next

                                End If
                            Else
                                MsgBox("File " & fname & "Format missmatch", MsgBoxStyle.OkOnly, "Error")
                                SNo = SNo - 1
                            End If
                        End If
                        SNo = SNo + 1
                    End If
                    If (.IsAborting) Then
                        Exit For
                    End If
                Next

                If (.DialogResult = DialogResult.Abort) Then
                    .SubMsg = "Aborting process"

                Else
                    .SubMsg = "Process Completed"
                    .ProgressMsg = ""
                End If

                Application.DoEvents()

                Me.Activate()
                .Close()

                Me.Enabled = True
            End With
        End Using

        ' SNo counts the files actually summed, including the base. For example, three matching
        ' files give a sum divided by 3.
        If BoolNoError = True Then

            For i As Integer = 0 To TDD_Avg.intensity.GetUpperBound(0)
                TDD_Avg.intensity(i) = TDD_Avg.intensity(i) / SNo
            Next
            ' The extremes are reread from the averaged values at the base file's maximum and
            ' minimum positions.
            TDD_Avg.iMax = TDD_Avg.intensity(TDD_Avg.Maxpos)
            TDD_Avg.iMin = TDD_Avg.intensity(TDD_Avg.Minpos)
            ReDim Preserve Data(Data.GetUpperBound(0) + 1)
            ' The averaged entry records the first file in the list as its path.
            Data(Data.GetUpperBound(0)).fpath = Filelist(0)
            Data(Data.GetUpperBound(0)).TDData = TDD_Avg
            Data(Data.GetUpperBound(0)).Color = (Data.GetUpperBound(0) - 1) Mod 8
        End If
        Return BoolNoError
    End Function
End Class
