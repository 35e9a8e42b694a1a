' Builds the form's six tab views and keeps the measurement tree in step with the Data array.
' Form1_Load sizes the shared arrays, gathers each tab's axis box, info box and plot into
' indexable arrays and places them, then may load a .tds file named on the command line. Each
' measurement is a root node whose Tag, and whose children's Tags, hold its index in Data, while
' Data(i).NodeNo holds the root's position in TreeView1.Nodes. TreeView_AddItem creates those
' nodes and TreeView_RemoveItem deletes them, clears the matching data and shifts NodeNo, and
' selecting a curve node fires AfterSelect, which fills that tab's info box and switches to the
' tab.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Event Procedures"

#Region "Form1"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim cmd() As String

        ' Data, each Plotorder(i) and each AXLog(i, j) start with a single element, slot 0; the
        ' loops in this file read Plotorder(1) from index 1 upward, so its slot 0 is never listed
        ' as a measurement.
        ReDim Data(0)
        Dim i As Integer
        ' Six entries, one per tab, from 0 for the time domain to 5 for k, the same order that
        ' AfterSelect uses for TabControl1 and the graph, axisbox and infobox arrays.
        For i = 0 To 5

            ReDim Plotorder(i)(0)
        Next i

        For i = 0 To 5

            Dim j As Integer
            For j = 0 To 3

                ReDim AXLog(i, j)(0)
            Next j

        Next i


        ' TButton1 and TButton2 group toolbar buttons so they can be handled as sets; this handler
        ' only builds the arrays.
        TButton1 = New ToolStripButton() {TSButtonPos1, TSButtonPos2, TSButtonZoomIn, TSButtonZoomOut, TSButtonShowAll, TSButtonZoomBack, TSButtonHand, TSButtonOffset, TSButtonOffsetRes, TSButtonOffsetPlus, TSButtonOffsetMinus, TSButtonSave, TSButtonPrint, TSButtonRemove}


        TButton2 = New ToolStripButton() {TSButtonRemovePeak, TSButtonFT, TSButtonPhaseUP, TSButtonPhaseDown, TSButtonAbs, TSButtonNK}


        ' All these arrays are indexed by tab number, so axisbox(i), infobox(i), graph(i) and
        ' Group(i) belong together.
        axisbox = New axisbox() {axisbox0, axisbox1, axisbox2, axisbox3, axisbox4, axisbox5}


        infobox = New infoBox() {infobox0, infobox1, infobox2, infobox3, infobox4, infobox5}


        graph = New Plot() {graph0, graph1, graph2, graph3, graph4, graph5}


        Group(0) = GroupBox1
        Group(1) = GroupBox2
        Group(2) = GroupBox3
        Group(3) = GroupBox4
        Group(4) = GroupBox5
        Group(5) = GroupBox6

        ' Each tab's split container holds its axis and info boxes in Panel1 and its plot in
        ' Panel2.
        SplitContainer1.Panel1.Controls.Add(axisbox(0))
        SplitContainer2.Panel1.Controls.Add(axisbox(1))
        SplitContainer3.Panel1.Controls.Add(axisbox(2))
        SplitContainer4.Panel1.Controls.Add(axisbox(3))
        SplitContainer5.Panel1.Controls.Add(axisbox(4))
        SplitContainer6.Panel1.Controls.Add(axisbox(5))

        SplitContainer1.Panel1.Controls.Add(infobox(0))
        SplitContainer2.Panel1.Controls.Add(infobox(1))
        SplitContainer3.Panel1.Controls.Add(infobox(2))
        SplitContainer4.Panel1.Controls.Add(infobox(3))
        SplitContainer5.Panel1.Controls.Add(infobox(4))
        SplitContainer6.Panel1.Controls.Add(infobox(5))

        ' Datasource equals the plot's own index, which is the tab whose data it draws; only
        ' graph(1), the single beam tab, has Logplot set.
        graph(0).Datasource = 0
        graph(1).Datasource = 1
        graph(2).Datasource = 2
        graph(3).Datasource = 3
        graph(4).Datasource = 4
        graph(5).Datasource = 5
        graph(1).Logplot = True

        SplitContainer1.Panel2.Controls.Add(graph0)
        SplitContainer2.Panel2.Controls.Add(graph1)
        SplitContainer3.Panel2.Controls.Add(graph2)
        SplitContainer4.Panel2.Controls.Add(graph3)
        SplitContainer5.Panel2.Controls.Add(graph4)
        SplitContainer6.Panel2.Controls.Add(graph5)

        ' Every view starts disabled, before any measurement has been loaded.
        For i = 0 To 5

            graph(i).Enabled = False
            axisbox(i).Enabled = False
            infobox(i).Enabled = False
        Next i

        ProgressBar1.Value = 0
        StatusLabel1.Text = ""

        Call Parameter_Set()

        ' A file passed as the first argument, for example when the tool is started from a .tds
        ' file, is loaded before the form is shown, after the graphs are reset and the colours
        ' set, so that the shown tab stays enabled and the nodes coloured.
        cmd = Environment.GetCommandLineArgs()
        ' GetCommandLineArgs puts the program path at index 0, so cmd(1) is the first argument;
        ' the extension comparison is case-sensitive, so only a name ending exactly in .tds is
        ' loaded.
        If cmd.Length > 1 Then
            If Path.GetExtension(cmd(1)) = ".tds" Then
                LoadFromBinaryFile(cmd(1))
            End If
        End If

    End Sub
#End Region

#Region "TreeView"
    ''' <summary>
    ''' SelectedNode is also set by TreeView_AddItem and TreeView_RemoveItem, so this runs after
    ''' those selections as well as after the user's.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim selectnode As TreeNode = TreeView1.SelectedNode

        ' A root node only renames the shown tab's info box and leaves the tab as it is.
        If selectnode.Level = 0 Then
            infobox(TabControl1.SelectedIndex).NodeName = selectnode.Text
        Else
            ' Child nodes are matched by their text, which must stay equal to the strings set in
            ' TreeView_AddItem; the node's Tag is the Data index and the parent's text is the
            ' measurement name.
            Select Case selectnode.Text
                Case "Time Domain"
                    infobox(0).NodeName = selectnode.Parent.Text
                    infobox(0).res = Data(selectnode.Tag).TDData.res
                    ' pts is the sample count: an intensity array indexed 0 to 1023 gives an upper
                    ' bound of 1023 and so 1024 points.
                    infobox(0).pts = Data(selectnode.Tag).TDData.intensity.GetUpperBound(0) + 1
                    Me.TabControl1.SelectedIndex = 0

                Case "Single Beam"
                    infobox(1).NodeName = selectnode.Parent.Text
                    infobox(1).res = Data(selectnode.Tag).FTData.res
                    infobox(1).pts = Data(selectnode.Tag).FTData.sbs.GetUpperBound(0) + 1
                    Me.TabControl1.SelectedIndex = 1

                Case "Phase"
                    infobox(2).NodeName = selectnode.Parent.Text
                    infobox(2).res = Data(selectnode.Tag).FTData.res
                    infobox(2).pts = Data(selectnode.Tag).FTData.phase.GetUpperBound(0) + 1
                    Me.TabControl1.SelectedIndex = 2

                Case "Absorbance"
                    infobox(3).NodeName = selectnode.Parent.Text
                    infobox(3).res = Data(selectnode.Tag).ABData.res
                    infobox(3).pts = Data(selectnode.Tag).ABData.abs.GetUpperBound(0) + 1
                    Me.TabControl1.SelectedIndex = 3

                Case "n"
                    infobox(4).NodeName = selectnode.Parent.Text
                    infobox(4).res = Data(selectnode.Tag).NKData.res
                    infobox(4).pts = Data(selectnode.Tag).NKData.n.GetUpperBound(0) + 1
                    Me.TabControl1.SelectedIndex = 4

                Case "k"
                    infobox(5).NodeName = selectnode.Parent.Text
                    infobox(5).res = Data(selectnode.Tag).NKData.res
                    infobox(5).pts = Data(selectnode.Tag).NKData.n.GetUpperBound(0) + 1
                    Me.TabControl1.SelectedIndex = 5

            End Select

        End If


    End Sub

    ''' <summary>
    ''' n picks what is added: 0 a new measurement with a Time Domain curve, 1 a new measurement
    ''' with Single Beam and Phase, 2 Single Beam and Phase under an existing measurement, 3
    ''' Absorbance, 4 n and k; any other value adds nothing. Cases 2 to 4 need Data(datano).NodeNo
    ''' already set by case 0 or 1.
    ''' </summary>
    Private Sub TreeView_AddItem(ByVal datano As Integer, ByVal n As Integer)

        Select Case n
            Case 0
                ' The shown name is the file name without folder or extension, so a path ending in
                ' sample1.tds gives sample1.
                Data(datano).name = Path.GetFileNameWithoutExtension(Data(datano).fpath)

                Dim node0 = _
                    New TreeNode(Data(datano).name, Data(datano).Color, Data(datano).Color)
                node0.ToolTipText = Data(datano).fpath
                node0.ForeColor = NodeColor(Data(datano).Color)
                node0.Tag = datano
                node0.ContextMenuStrip = ContextMenuStrip1
                TreeView1.Nodes.Add(node0)
                ' NodeNo records the root's position in TreeView1.Nodes, read back by cases 2 to
                ' 4, by the combo-box lists and by TreeView_RemoveItem.
                Data(datano).NodeNo = node0.Index

                Dim node1 = _
                    New TreeNode("Time Domain", 8, 8)
                node1.ForeColor = NodeColor(Data(datano).Color)
                node1.Tag = datano
                node1.ContextMenuStrip = ContextMenuStrip1
                node0.Nodes.Add(node1)

                ' Selecting the new curve fires AfterSelect, which fills info box 0 and switches
                ' to the time-domain tab.
                TreeView1.SelectedNode = node1

            Case 1
                Data(datano).name = Path.GetFileNameWithoutExtension(Data(datano).fpath)

                Dim node0 = _
                    New TreeNode(Data(datano).name, Data(datano).Color, Data(datano).Color)
                node0.ToolTipText = Data(datano).fpath
                node0.ForeColor = NodeColor(Data(datano).Color)
                node0.Tag = datano
                node0.ContextMenuStrip = ContextMenuStrip1
                TreeView1.Nodes.Add(node0)
                Data(datano).NodeNo = node0.Index


                ' Single Beam is always added before Phase, so Phase is its NextNode;
                ' TreeView_RemoveItem relies on this order to remove the pair.
                Dim node2 = _
                    New TreeNode("Single Beam", 9, 9)
                Dim node4 = _
                    New TreeNode("Phase", 10, 10)
                node2.ForeColor = NodeColor(Data(datano).Color)
                node4.ForeColor = NodeColor(Data(datano).Color)
                node2.Tag = datano
                node4.Tag = datano
                node2.ContextMenuStrip = ContextMenuStrip1
                node4.ContextMenuStrip = ContextMenuStrip1
                node0.Nodes.Add(node2)
                node0.Nodes.Add(node4)

                TreeView1.SelectedNode = node2

                ' Plotorder(1) holds its entries in slots 1 to its upper bound, so this array has
                ' one element per entry; with only slot 0 the bound is -1 and the lists become
                ' empty. Each entry is a Data index, mapped through NodeNo to the root node's
                ' text.
                Dim ps(Plotorder(1).GetUpperBound(0) - 1) As String

                Dim plist As Integer
                For plist = 0 To Plotorder(1).GetUpperBound(0) - 1
                    ps(plist) = TreeView1.Nodes.Item(Data(Plotorder(1)(plist + 1)).NodeNo).Text
                Next plist

                ComboBox2.Items.Clear()
                ComboBox2.Items.AddRange(ps)
                ComboBox4.Items.Clear()
                ComboBox4.Items.AddRange(ps)

            Case 2
                Dim nd As TreeNode

                ' Single Beam and Phase are always added together, so finding Single Beam means
                ' both exist and nothing is added twice.
                For Each nd In TreeView1.Nodes(Data(datano).NodeNo).Nodes
                    If nd.Text = "Single Beam" Then
                        Exit Sub
                    End If
                Next

                Dim node2 = _
                    New TreeNode("Single Beam", 9, 9)
                Dim node4 = _
                    New TreeNode("Phase", 10, 10)
                node2.ForeColor = NodeColor(Data(datano).Color)
                node4.ForeColor = NodeColor(Data(datano).Color)
                node2.Tag = datano
                node4.Tag = datano
                node2.ContextMenuStrip = ContextMenuStrip1
                node4.ContextMenuStrip = ContextMenuStrip1
                ' Here the measurement node already exists, so it is reached through NodeNo
                ' instead of being created.
                TreeView1.Nodes(Data(datano).NodeNo).Nodes.Add(node2)
                TreeView1.Nodes(Data(datano).NodeNo).Nodes.Add(node4)

                TreeView1.SelectedNode = node2

                Dim ft(Plotorder(1).GetUpperBound(0) - 1) As String

                Dim plist As Integer
                For plist = 0 To Plotorder(1).GetUpperBound(0) - 1
                    ft(plist) = TreeView1.Nodes.Item(Data(Plotorder(1)(plist + 1)).NodeNo).Text
                Next plist

                ComboBox2.Items.Clear()
                ComboBox2.Items.AddRange(ft)
                ComboBox4.Items.Clear()
                ComboBox4.Items.AddRange(ft)

            Case 3
                Dim nd As TreeNode

                ' An existing Absorbance node means this measurement already has one, so no second
                ' node is added.
                For Each nd In TreeView1.Nodes(Data(datano).NodeNo).Nodes
                    If nd.Text = "Absorbance" Then
                        Exit Sub
                    End If
                Next
                ' Selecting the new node makes AfterSelect fill info box 3 and switch to the
                ' absorbance tab.
                Dim node3 = New TreeNode("Absorbance", 11, 11)
                node3.ForeColor = NodeColor(Data(datano).Color)
                node3.Tag = datano
                node3.ContextMenuStrip = ContextMenuStrip1
                TreeView1.Nodes(Data(datano).NodeNo).Nodes.Add(node3)

                TreeView1.SelectedNode = node3

            Case 4
                Dim nd As TreeNode

                For Each nd In TreeView1.Nodes(Data(datano).NodeNo).Nodes
                    If nd.Text = "n" Then
                        Exit Sub
                    End If
                Next

                ' n and k are added as a pair, n first, so k is n's NextNode and n is k's
                ' PrevNode, the order TreeView_RemoveItem depends on.
                Dim nNode = _
                    New TreeNode("n", 12, 12)
                Dim kNode = _
                    New TreeNode("k", 13, 13)
                nNode.ForeColor = NodeColor(Data(datano).Color)
                kNode.ForeColor = NodeColor(Data(datano).Color)
                nNode.Tag = datano
                kNode.Tag = datano
                nNode.ContextMenuStrip = ContextMenuStrip1
                kNode.ContextMenuStrip = ContextMenuStrip1
                TreeView1.Nodes(Data(datano).NodeNo).Nodes.Add(nNode)
                TreeView1.Nodes(Data(datano).NodeNo).Nodes.Add(kNode)

                TreeView1.SelectedNode = nNode

        End Select


    End Sub

    ''' <summary>
    ''' A left click may cycle the measurement's colour; any other button only selects the clicked
    ''' node, so the context menu acts on it.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim snode As TreeNode = TreeView1.SelectedNode

        If e.Button = Windows.Forms.MouseButtons.Left Then

            '色変更がなし
            If My.Settings.Graph_ChangeColor = False Then Exit Sub

            '選択クリックしているか
            If snode.FullPath = e.Node.FullPath And snode.Level = 1 And snode.Text = TabControl1.SelectedTab.Text Then
                ' The colour changes only when the already selected curve node is clicked again
                ' and belongs to the shown tab, which works because each tab's text equals its
                ' curve node's text. Mod 8 keeps the index in 0 to 7, so colour 7 becomes 0.
                Data(snode.Parent.Tag).Color = (Data(snode.Parent.Tag).Color + 1) Mod 8

                TreeView1.SelectedNode.Parent.ForeColor = NodeColor(Data(snode.Parent.Tag).Color)
                TreeView1.SelectedNode.Parent.ImageIndex = Data(snode.Parent.Tag).Color
                TreeView1.SelectedNode.Parent.SelectedImageIndex = Data(snode.Parent.Tag).Color

                Dim i As Integer
                ' Every child of the measurement takes the new colour, so the whole group stays
                ' one colour.
                For i = TreeView1.SelectedNode.Parent.FirstNode.Index To TreeView1.SelectedNode.Parent.LastNode.Index
                    TreeView1.SelectedNode.Parent.Nodes(i).ForeColor = NodeColor(Data(snode.Parent.Tag).Color)
                Next i

                TreeView1.Refresh()
                ' Only the shown graph is redrawn, so it picks up the new colour.
                graph(TabControl1.SelectedIndex).Refresh()
            End If
        Else
            TreeView1.SelectedNode = e.Node

        End If

    End Sub

    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TreeView1.MouseDown
        ' Mono opens a node's context menu before NodeMouseClick, so there the right-clicked node
        ' is selected as the button goes down.
        Dim node As TreeNode = TreeView1.GetNodeAt(e.Location)
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso node IsNot Nothing AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
            TreeView1.SelectedNode = node
        End If
    End Sub

    ''' <summary>
    ''' Only root nodes, the measurement names, can be renamed; curve names stay fixed because
    ''' AfterSelect and TreeView_RemoveItem match on them.
    ''' </summary>
    Private Sub TreeView1_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView1.BeforeLabelEdit

        If e.Node.Level > 0 Then
            e.CancelEdit = True
            Exit Sub
        End If
    End Sub

    Private Sub TreeView1_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView1.AfterLabelEdit
        ' Label is Nothing when the edit ended without a change, and an empty name is refused, so
        ' the old text stays.
        If String.IsNullOrEmpty(e.Label) Then
            e.CancelEdit = True

            Exit Sub
        End If

        Data(TreeView1.SelectedNode.Tag).name = e.Label

        ' The lists are built from Data names and not node text, because the node's Text still
        ' holds the old name while this event runs.
        Dim ratio(Plotorder(1).GetUpperBound(0) - 1) As String
        Dim plist As Integer
        For plist = 0 To Plotorder(1).GetUpperBound(0) - 1
            ratio(plist) = Data(Plotorder(1)(plist + 1)).name
        Next plist

        ComboBox2.Items.Clear()
        ComboBox2.Items.AddRange(ratio)
        ComboBox4.Items.Clear()
        ComboBox4.Items.AddRange(ratio)

        ' The shown tab's info box takes the new name, whichever tab that is.
        infobox(TabControl1.SelectedIndex).NodeName = e.Label

    End Sub

    ''' <summary>
    ''' Removes the selected measurement or curve and its data, keeping Data(i).NodeNo, Plotorder
    ''' and the combo-box lists in step with the tree.
    ''' </summary>
    Private Sub TreeView_RemoveItem(ByVal sender As Object, ByVal e As System.EventArgs) Handles Context1Remove.Click, TSButtonRemove.Click

        Dim snode As TreeNode = TreeView1.SelectedNode
        ' When the selected measurement goes, Windows selects the following one, else the one
        ' before; Mono selects none when the last one goes, so that node is kept here.
        Dim follow As TreeNode = If(snode.Level = 0, snode, snode.Parent)
        ' With only one measurement in the tree, follow ends up Nothing and no node is selected
        ' afterwards.
        follow = If(follow.NextNode, follow.PrevNode)

        Dim datano As Integer = snode.Tag
        Dim i, nodeno As Integer

        '親を選択
        If snode.Level = 0 Then
            Call ClearTDData(datano)
            Call ClearFTData(datano)
            Call ClearABData(datano)
            Call ClearNKData(datano)

            ' Removing a root moves every later root up one position, so each NodeNo from datano
            ' upward is decreased: removing root 1 of three turns the old root 2 into 1. This
            ' holds while roots stay in Data-index order.
            For i = datano To Data.GetUpperBound(0)
                Data(i).NodeNo -= 1
            Next

            ' RemovePlotOrder gets -1 in every branch that removes the whole measurement and a tab
            ' number 0 to 5 in the branches that remove single curves.
            RemovePlotOrder(-1, snode.Tag)
            TreeView1.Nodes.Remove(snode)
        ElseIf snode.Parent.Nodes.Count = 1 Then
            Call ClearTDData(datano)
            Call ClearFTData(datano)
            Call ClearABData(datano)
            Call ClearNKData(datano)

            For i = datano To Data.GetUpperBound(0)
                Data(i).NodeNo -= 1
            Next

            RemovePlotOrder(-1, snode.Tag)
            TreeView1.Nodes.Remove(snode.Parent)
        Else
            Select Case snode.Text
                Case "Time Domain"
                    RemovePlotOrder(0, datano)
                    ' A curve node leaves its measurement by its own Remove; Mono's root
                    ' collection removes only the nodes it holds itself.
                    snode.Remove()
                    Call ClearTDData(datano)


                Case "Single Beam"
                    ' Single Beam and Phase are a pair: if they are the only two children the
                    ' measurement itself goes, otherwise both curves go, Phase being the Single
                    ' Beam node's NextNode.
                    If snode.Parent.Nodes.Count = 2 Then
                        For i = datano To Data.GetUpperBound(0)
                            Data(i).NodeNo -= 1
                        Next

                        RemovePlotOrder(-1, snode.Tag)
                        TreeView1.Nodes.Remove(snode.Parent)
                    Else
                        RemovePlotOrder(2, datano)
                        snode.NextNode.Remove()
                        RemovePlotOrder(1, datano)
                        snode.Remove()

                    End If

                    Call ClearFTData(datano)

                Case "Phase"
                    ' Phase mirrors the Single Beam case, reaching Single Beam as its PrevNode.
                    If snode.Parent.Nodes.Count = 2 Then
                        For i = datano To Data.GetUpperBound(0)
                            Data(i).NodeNo -= 1
                        Next

                        RemovePlotOrder(-1, snode.Tag)
                        TreeView1.Nodes.Remove(snode.Parent)

                    Else
                        RemovePlotOrder(1, datano)
                        snode.PrevNode.Remove()
                        RemovePlotOrder(2, datano)
                        snode.Remove()

                    End If

                    Call ClearFTData(datano)

                Case "Absorbance"
                    RemovePlotOrder(3, datano)
                    snode.Remove()

                    Call ClearABData(datano)
                Case "n"
                    ' n and k are a pair in the same way, with k as n's NextNode.
                    If snode.Parent.Nodes.Count = 2 Then

                        For i = datano To Data.GetUpperBound(0)
                            Data(i).NodeNo -= 1
                        Next

                        RemovePlotOrder(-1, snode.Tag)
                        TreeView1.Nodes.Remove(snode.Parent)
                    Else
                        RemovePlotOrder(5, datano)
                        snode.NextNode.Remove()
                        RemovePlotOrder(4, datano)
                        snode.Remove()

                    End If

                    Call ClearNKData(datano)
                Case "k"

                    If snode.Parent.Nodes.Count = 2 Then

                        For i = datano To Data.GetUpperBound(0)
                            Data(i).NodeNo -= 1
                        Next

                        RemovePlotOrder(-1, snode.Tag)
                        TreeView1.Nodes.Remove(snode.Parent)
                    Else
                        RemovePlotOrder(4, datano)
                        snode.PrevNode.Remove()
                        RemovePlotOrder(5, datano)
                        snode.Remove()
                    End If

                    Call ClearNKData(datano)

            End Select

        End If

        ' Where nothing is left selected, the remembered neighbour is selected, which also fires
        ' AfterSelect for it.
        If TreeView1.SelectedNode Is Nothing Then TreeView1.SelectedNode = follow

        ' The lists are rebuilt only after NodeNo has been shifted, so each Data index maps to the
        ' right root.
        Dim ps(Plotorder(1).GetUpperBound(0) - 1) As String
        For nodeno = 0 To Plotorder(1).GetUpperBound(0) - 1
            ps(nodeno) = TreeView1.Nodes.Item(Data(Plotorder(1)(nodeno + 1)).NodeNo).Text
        Next nodeno
        ComboBox2.Items.Clear()
        ComboBox2.Items.AddRange(ps)
        ComboBox4.Items.Clear()
        ComboBox4.Items.AddRange(ps)

        graph(TabControl1.SelectedIndex).Refresh()
        ' Called directly with Nothing to rerun the tab-change handling for the shown tab after
        ' the tree changed.
        TabControl1_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Resets the time-domain part of one Data slot; the slot itself stays, so other measurements
    ''' keep their Data indices.
    ''' </summary>
    Private Sub ClearTDData(ByVal datano As Integer)
        Data(datano).TDData.header = ""
        Data(datano).TDData.iMax = 0
        Data(datano).TDData.iMin = 0
        Data(datano).TDData.intensity = Nothing
        Data(datano).TDData.iShift = 0
        Data(datano).TDData.Maxpos = 0
        Data(datano).TDData.Minpos = 0
        Data(datano).TDData.res = 0
        Data(datano).TDData.tMax = 0
        Data(datano).TDData.tMin = 0
    End Sub

    ''' <summary>
    ''' Clears single beam and phase together, since both curves live in FTData and are removed as a
    ''' pair.
    ''' </summary>
    Private Sub ClearFTData(ByVal datano As Integer)
        Data(datano).FTData.header = ""
        Data(datano).FTData.sMax = 0
        Data(datano).FTData.sMin = 0
        Data(datano).FTData.pMax = 0
        Data(datano).FTData.pMin = 0
        Data(datano).FTData.sbs = Nothing
        Data(datano).FTData.phase = Nothing
        Data(datano).FTData.sShift = 0
        Data(datano).FTData.pShift = 0
        Data(datano).FTData.fMax = 0
        Data(datano).FTData.fMin = 0
        Data(datano).FTData.res = 0
        Data(datano).FTData.sMax = 0
        Data(datano).FTData.sMin = 0
        Data(datano).FTData.pMax = 0
        Data(datano).FTData.pMin = 0
    End Sub

    ''' <summary>
    ''' Resets the absorbance part of one Data slot, leaving its other parts as they are.
    ''' </summary>
    Private Sub ClearABData(ByVal datano As Integer)
        Data(datano).ABData.header = ""
        Data(datano).ABData.aMax = 0
        Data(datano).ABData.aMin = 0
        Data(datano).ABData.abs = Nothing
        Data(datano).ABData.aShift = 0
        Data(datano).ABData.fMax = 0
        Data(datano).ABData.fMin = 0
        Data(datano).ABData.res = 0
    End Sub

    ''' <summary>
    ''' Clears n and k together, since both curves live in NKData and are removed as a pair.
    ''' </summary>
    Private Sub ClearNKData(ByVal datano As Integer)
        Data(datano).NKData.header = ""
        Data(datano).NKData.nMax = 0
        Data(datano).NKData.nMin = 0
        Data(datano).NKData.kMax = 0
        Data(datano).NKData.kMin = 0
        Data(datano).NKData.n = Nothing
        Data(datano).NKData.k = Nothing
        Data(datano).NKData.nShift = 0
        Data(datano).NKData.kShift = 0
        Data(datano).NKData.fMax = 0
        Data(datano).NKData.fMin = 0
        Data(datano).NKData.res = 0
        Data(datano).NKData.nMax = 0
        Data(datano).NKData.nMin = 0
        Data(datano).NKData.kMax = 0
        Data(datano).NKData.kMin = 0
    End Sub

#End Region

#End Region

End Class
