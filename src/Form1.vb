' Declares every control of the main window as a field of the partial class Form1, and holds the
' state that the rest of the class shares: six numbered axisbox, infoBox and Plot instances with
' unsized arrays beside them, two mouse positions, a color bitmap array, a grid of Double arrays
' and an integer position. The constructor runs InitializeComponent, which must create and place
' the controls before any other code reads them. The fields declared As New are created earlier,
' while the object is being constructed and before the constructor body runs. Dispose releases the
' components container and then always hands off to the base Form.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The Friend WithEvents fields from here on hold the window's controls. WithEvents lets any
    ''' method of the class bind to their events with a Handles clause, and assigning a new object
    ''' to such a field moves those bindings to it. Each field stays Nothing until
    ''' InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents 開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStripMenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripFile As System.Windows.Forms.ToolStrip
    Friend WithEvents TSButtonOTD As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer6 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButtonFT As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonAbs As System.Windows.Forms.Button
    Friend WithEvents TSButtonOFT As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripOpenTDD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripOpenFT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripCalc As System.Windows.Forms.ToolStrip
    Friend WithEvents TSButtonFT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonAbs As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TSButtonPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonSetting As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripCopyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripCopyImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSButtonNK As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context1Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1CopyData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1Remove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context2CopyImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context2PrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context2PrintImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuSaveProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuNewProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuOpenProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSButtonNPJ As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonSPJ As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonOPJ As System.Windows.Forms.ToolStripButton
    Friend WithEvents Context1Color As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1C1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1C2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1C3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1C4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1C5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1C6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1C7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1C8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context1Info As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButtonNK As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TSButtonRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonRemovePeak As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripGraph As System.Windows.Forms.ToolStrip
    Friend WithEvents TSButtonPos1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonPos2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonHand As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonShowAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonZoomBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSButtonOffset As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonOffsetRes As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonOffsetPlus As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonOffsetMinus As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonPhaseUP As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSButtonPhaseDown As System.Windows.Forms.ToolStripButton
    Friend WithEvents Context1Show As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context2ZoomIn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context2ZoomOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context2Previous As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context2ShowAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context2Move As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ImageList2 is the only control field declared Public rather than Friend, so code outside
    ''' this assembly that holds a Form1 reference can reach it too.
    ''' </summary>
    Public WithEvents ImageList2 As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Point is a structure, so mouseStart and lastMouse hold (0,0) from construction and never
    ''' need allocating.
    ''' </summary>
    Dim mouseStart As Point
    Dim lastMouse As Point
    ''' <summary>
    ''' Both arrays are declared without bounds, so TButton1 and TButton2 are Nothing until an array
    ''' is assigned, and indexing them before that throws a NullReferenceException.
    ''' </summary>
    Dim TButton1(), TButton2() As ToolStripButton
    ''' <summary>
    ''' WithEvents requires a class type, so axisbox is a class. Filling this unsized array with
    ''' axisbox0 to axisbox5 stores references to the same six objects, and a change made through
    ''' either name shows in both.
    ''' </summary>
    Dim axisbox() As axisbox
    ''' <summary>
    ''' As New on a WithEvents field creates the instance during construction, after the base Form
    ''' constructor and before InitializeComponent. That assignment also attaches any Handles
    ''' handlers. Six instances are declared, suffixed 0 to 5.
    ''' </summary>
    Friend WithEvents axisbox0 As New axisbox
    Friend WithEvents axisbox1 As New axisbox
    Friend WithEvents axisbox2 As New axisbox
    Friend WithEvents axisbox3 As New axisbox
    Friend WithEvents axisbox4 As New axisbox
    Friend WithEvents axisbox5 As New axisbox

    ''' <summary>
    ''' The infobox array is unsized and stays Nothing until code assigns an array to it.
    ''' </summary>
    Dim infobox() As infoBox
    ''' <summary>
    ''' Unlike the axisbox and graph fields, infobox0 to infobox5 lack WithEvents. Any events they
    ''' raise cannot be bound with Handles and would need AddHandler instead.
    ''' </summary>
    Friend infobox0 As New infoBox
    Friend infobox1 As New infoBox
    Friend infobox2 As New infoBox
    Friend infobox3 As New infoBox
    Friend infobox4 As New infoBox
    Friend infobox5 As New infoBox
    ''' <summary>
    ''' Plot is also a class, since its fields use WithEvents. The graph array is Nothing until
    ''' assigned, while graph0 to graph5 exist from construction.
    ''' </summary>
    Dim graph() As Plot
    Friend WithEvents graph0 As New Plot
    Friend WithEvents graph1 As New Plot
    Friend WithEvents graph2 As New Plot
    Friend WithEvents graph3 As New Plot
    Friend WithEvents graph4 As New Plot
    Friend WithEvents graph5 As New Plot
    ''' <summary>
    ''' In VB an array bound is the upper index, so Group(5) has six GroupBox slots, indices 0 to 5,
    ''' matching the six numbered axisbox, infobox and graph fields. Every slot is Nothing until
    ''' filled.
    ''' </summary>
    Dim Group(5) As GroupBox
    ''' <summary>
    ''' ColorBMP(7) has eight Bitmap slots, indices 0 to 7, and all start as Nothing.
    ''' </summary>
    Dim ColorBMP(7) As Bitmap
    ''' <summary>
    ''' AXLog(5, 3)() is a 6 by 4 grid whose cells are each a Double array. The grid itself exists
    ''' from construction, but every cell is Nothing. Each cell needs its own array before it can be
    ''' indexed; for example, AXLog(0, 0) = New Double(9) {} gives that cell ten values, indices 0
    ''' to 9, and the other 23 cells stay Nothing.
    ''' </summary>
    Dim AXLog(5, 3)() As Double
    ''' <summary>
    ''' cposition is an Integer and starts at 0.
    ''' </summary>
    Dim cposition As Integer

    ''' <summary>
    ''' Statements added after InitializeComponent can rely on the control fields being set.
    ''' Statements placed before it would see Nothing in every control field, though the As New
    ''' fields would already exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws, so
        ' the form's own cleanup is never skipped.
        Try
            ' components is Nothing when nothing was added to a container, and the check avoids a
            ' NullReferenceException in that case. Managed objects are released only when
            ' disposing is True, which is the call made through Dispose() rather than from the
            ' finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form dispose releases the window handle and disposes the child controls in
            ' its Controls collection.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
