''' <summary>
''' Checks the settings dialog (Dialog2) and the stored user settings behind it. Each test opened
''' from the main window arms Harness.WhenShown before the menu click, because the dialog is modal
''' and would block the click until the armed answer presses OK or Cancel. OK must both write the
''' settings and push them into the live window: the graph title and repaint, the node colours, and
''' the n,k defaults. Cancel must leave both unchanged. Other tests reach the settings store
''' directly, either through its user.config file or through the header character that a saved file
''' writes.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub OkStoresTextFontColourAndNkDefaultsAndTheMainWindowAppliesThem()
        Using h As New Harness
            Dim font As New Font("Arial", 20)
            ' Titles painted on the whole graph once OK is pressed.
            Dim painted As New List(Of String)
            ' Records the title only on paints whose clip covers the whole graph, so the list
            ' shows that pressing OK repainted the full graph with the new title, not just part of
            ' it.
            AddHandler h.Form.graph0.Paint, Sub(s, e)
                                                If e.ClipRectangle.Contains(h.Form.graph0.ClientRectangle) Then painted.Add(h.Form.graph0.Plottitle)
                                            End Sub
            Harness.WhenShown(Function(f) TypeOf f Is Dialog2,
                              Sub(f)
                                  Dim d As Dialog2 = CType(f, Dialog2)
                                  d.TextBox3.Text = "My Title"
                                  ' The font set on Label33 is what OK stores as Graph_TFont, as
                                  ' the size check of 20 below shows.
                                  d.Label33.Font = font
                                  ' Button2's back colour becomes Color0 and also NodeColor(0),
                                  ' which the tree uses for colour index 0.
                                  d.Button2.BackColor = Color.Olive
                                  ' TextBox26 and NumericUpDown7 hold the n,k defaults; OK copies
                                  ' them to TextBox1 and NumericUpDown5 on the main window.
                                  d.TextBox26.Text = "3.4"
                                  d.NumericUpDown7.Value = 2
                                  d.OK_Button.PerformClick()
                              End Sub)
            h.Form.ToolStripSetting.PerformClick()
            Assert.Contains("My Title", painted)
            Dim settings = WindowsApplication1.My.MySettings.Default
            Assert.Equal("My Title", settings.Graph_Title0)
            Assert.Equal(20.0F, settings.Graph_TFont.Size)
            Assert.Equal(Color.Olive.ToArgb(), settings.Color0.ToArgb())
            Assert.Equal("My Title", h.Form.graph0.Plottitle)
            Assert.Equal(Color.Olive.ToArgb(), NodeColor(0).ToArgb())
            Assert.Equal("3.4", h.Form.TextBox1.Text)
            Assert.Equal(2D, h.Form.NumericUpDown5.Value)
        End Using
    End Sub

    <Fact>
    Public Sub CancelChangesNothingAndTheNextOpenShowsTheStoredValues()
        Using h As New Harness
            Harness.WhenShown(Function(f) TypeOf f Is Dialog2,
                              Sub(f)
                                  CType(f, Dialog2).TextBox3.Text = "Dropped"
                                  CType(f, Dialog2).Cancel_Button.PerformClick()
                              End Sub)
            h.Form.ToolStripSetting.PerformClick()
            ' "Time Domain Data" is the stored default title; Harness.Dispose reloads the
            ' settings, so each test starts from the stored values.
            Assert.Equal("Time Domain Data", WindowsApplication1.My.MySettings.Default.Graph_Title0)
            Dim shown As String = Nothing
            Harness.WhenShown(Function(f) TypeOf f Is Dialog2,
                              Sub(f)
                                  ' The second opening must show the stored title, not "Dropped",
                                  ' so the dialog fills its boxes from the settings each time it
                                  ' opens.
                                  shown = CType(f, Dialog2).TextBox3.Text
                                  CType(f, Dialog2).Cancel_Button.PerformClick()
                              End Sub)
            h.Form.ToolStripSetting.PerformClick()
            Assert.Equal("Time Domain Data", shown)
            Assert.Equal("Time Domain Data", h.Form.graph0.Plottitle)
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettingsComeBackAsTheyWereReadOrChanged()
        ' No Harness here: only the settings store is exercised.
        Dim settings = WindowsApplication1.My.MySettings.Default
        ' The store is the user.config that Save has just written; without it every setting is
        ' read from its default, as at a first start.
        settings.Graph_Title0 = "Saved Title"
        settings.Save()
        ' The newest user.config under LocalApplicationData is taken to be the file Save has just
        ' written.
        Dim store As String = Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", SearchOption.AllDirectories).OrderBy(Function(f) File.GetLastWriteTimeUtc(f)).Last()
        Try
            File.Delete(store)
            settings.Reload()
            ' Once the file is deleted, Reload falls back to defaults, so the header character
            ' reads "#".
            Assert.Equal("#", settings.File_LHeader)
            settings.Graph_Title0 = "Saved Title"
            ' Saving and reloading must keep the untouched default and the changed title side by
            ' side.
            settings.Save()
            settings.Reload()
            Assert.Equal("#", settings.File_LHeader)
            Assert.Equal("Saved Title", settings.Graph_Title0)
        Finally
            ' Finally removes the store even when an assert fails, so later tests read defaults.
            File.Delete(store)
            settings.Reload()
        End Try
    End Sub

    <Fact>
    Public Sub SavedCommentLinesCarryTheOutputHeaderCharacter()
        Using h As New Harness
            h.OpenPulse("header.txt", 40, 10)
            WindowsApplication1.My.MySettings.Default.File_SHeader = "%"
            Dim target As String = Harness.FreshPath("saved-header.txt")
            ' Writes measurement 1's time-domain data straight to the path, with no file box.
            h.CallPrivate("TDFileSave", target, 1)
            Dim lines = File.ReadAllLines(target)
            Assert.StartsWith("%-Time Domain Data-", lines(0))
            ' Data rows begin with a digit; every other line counts as a header line and must
            ' begin with the chosen "%".
            Assert.All(lines.Where(Function(l) Not Char.IsDigit(l(0))), Sub(l) Assert.StartsWith("%", l))
        End Using
    End Sub

End Class
