<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test opens Form1 as the program does, on a fresh source and destination.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID in the folder name gives each test instance its own root under the temp folder, so no
    ''' test sees another's files; Dispose deletes the whole root recursively.
    ''' </summary>
    Private ReadOnly wRacine As String = Path.Combine(Path.GetTempPath(), "notaumatic-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly wSrc As String = Path.Combine(wRacine, "src")
    Private ReadOnly wDest As String = Path.Combine(wRacine, "card")
    ''' <summary>
    ''' Holds every form opened through Ouvrir so that Dispose can dispose each one; a form created
    ''' in any other way is not tracked.
    ''' </summary>
    Private ReadOnly wForms As New List(Of Form1)

    Public Sub New()
        Directory.CreateDirectory(wDest)
        ' Each language folder gets a PGM with two programs, plus ERRORS and SOUNDS. The grid test
        ' expects columns only for ENG and FRA, so #TOOLONG and #DOC check which folders are left
        ' out.
        For Each wDossier In {"#ENG/PGM/P1", "#ENG/PGM/P2", "#ENG/ERRORS", "#ENG/SOUNDS", "#FRA/PGM/P1", "#FRA/PGM/A0", "#FRA/ERRORS", "#FRA/SOUNDS", "#TOOLONG/PGM/X", "#DOC/nothing"}
            Directory.CreateDirectory(Path.Combine(wSrc, wDossier))
        Next
        File.WriteAllText(Path.Combine(wSrc, "#ENG/ERRORS/e.wav"), "e")
        File.WriteAllText(Path.Combine(wSrc, "#ENG/SOUNDS/s.wav"), "s")
        File.WriteAllText(Path.Combine(wSrc, "welcome.wav"), "w")
        ' My.MySettings.Default is shared by the whole process, so the assembly attribute disables
        ' parallel tests. These values must be set before a Form1 is built, because the start test
        ' expects the form to show them.
        My.MySettings.Default.Rep = wSrc
        My.MySettings.Default.Dest = wDest
        My.MySettings.Default.Location = New Point(20, 30)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each wForm In wForms
            wForm.Dispose()
        Next
        Directory.Delete(wRacine, True)
    End Sub

    Private Function Ouvrir() As Form1
        ' Show runs the form's startup. DoEvents then handles the window messages queued by Show
        ' before the test reads any control.
        Dim wForm As New Form1()
        wForms.Add(wForm)
        wForm.Show()
        Application.DoEvents()
        Return wForm
    End Function

    ' Raises a control's protected event method, as a user's click does.
    Private Shared Sub Declencher(wControle As Control, wMethode As String, wArgs As EventArgs)
        ' GetMethod looks the name up among non-public instance methods of the runtime type,
        ' including protected ones it inherits. An unknown name gives Nothing and Invoke then
        ' fails, and an overloaded name makes GetMethod throw.
        wControle.GetType().GetMethod(wMethode, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(wControle, {wArgs})
    End Sub

    ' Runs the action and closes each dialog it opens, as a user's Cancel does; returns their titles.
    Private Shared Function Fermer(wAction As Action) As List(Of String)
        Dim wTitres As New List(Of String)
        ' This is a Windows Forms timer, so Tick runs on the UI thread only while messages are
        ' pumped, which is while a modal dialog opened by wAction is running. Close on a modal
        ' dialog ends it as Cancel. The Using disposes the timer once the action returns, so it
        ' never fires afterwards. If no dialog appears, the list comes back empty.
        Using wMinuterie As New Timer With {.Interval = 300}
            AddHandler wMinuterie.Tick, Sub()
                                            For Each wDialogue In Application.OpenForms.Cast(Of Form).Where(Function(f) Not TypeOf f Is Form1).ToList()
                                                wTitres.Add(wDialogue.Text)
                                                wDialogue.Close()
                                            Next
                                        End Sub
            wMinuterie.Start()
            wAction()
        End Using
        Return wTitres
    End Function

    ''' <summary>
    ''' Flattens the tree depth-first, each node before its children. For #ENG &gt; PGM &gt; P1 the
    ''' list is #ENG, PGM, P1.
    ''' </summary>
    Private Shared Function Noeuds(wNoeuds As TreeNodeCollection) As List(Of TreeNode)
        Dim wListe As New List(Of TreeNode)
        For Each wNoeud As TreeNode In wNoeuds
            wListe.Add(wNoeud)
            wListe.AddRange(Noeuds(wNoeud.Nodes))
        Next
        Return wListe
    End Function

    <Fact>
    Public Sub Start_ShowsSavedSettingsAndResetsNegativePosition()
        ' Only X is negative, yet the test expects (0, 0), so the whole position is reset, not
        ' just X.
        My.MySettings.Default.Location = New Point(-40, 30)
        Dim wForm = Ouvrir()
        Assert.Equal(wSrc, wForm.TB_Src.Text)
        Assert.Equal(wSrc, wForm.Text)
        Assert.Equal(wDest, wForm.TB_Dest.Text)
        Assert.Equal(New Point(0, 0), wForm.Location)
    End Sub

    <Fact>
    Public Sub SettingsKept_TypedFoldersAreSavedAndComeBack()
        Dim wForm = Ouvrir()
        Dim wAutre = Path.Combine(wRacine, "other")
        Directory.CreateDirectory(wAutre)
        wForm.TB_Src.Text = wAutre
        wForm.TB_Dest.Text = wAutre
        ' Save writes what the text boxes put into the settings. Clearing Rep in memory and then
        ' reloading means the next form can only get its folders back from the saved file.
        My.MySettings.Default.Save()
        My.MySettings.Default.Rep = ""
        My.MySettings.Default.Reload()
        Dim wSuivant = Ouvrir()
        Assert.Equal(wAutre, wSuivant.TB_Src.Text)
        Assert.Equal(wAutre, wSuivant.TB_Dest.Text)
    End Sub

    <Fact>
    Public Sub Layout_ResizeLaysGroupBoxesOut()
        Dim wForm = Ouvrir()
        wForm.Size = New Size(wForm.Width + 150, wForm.Height + 60)
        ' DoEvents lets the resize handling run before the layout is measured.
        Application.DoEvents()
        Assert.Equal(wForm.GroupBoxParam.Right, wForm.GroupBoxDest.Left)
        Assert.Equal(wForm.Btn_Generer.Top - wForm.GroupBoxDest.Top, wForm.GroupBoxDest.Height)
        Assert.Equal(wForm.GroupBoxDest.Height, wForm.GroupBoxSource.Height)
        Assert.Equal(wForm.GroupBoxDest.Height, wForm.GroupBoxParam.Height)
        ' The tree is inset by its Left on each side, twice over. For example, a box 300 wide with
        ' the tree at Left 6 gives a tree 276 wide.
        Assert.Equal(wForm.GroupBoxDest.Width - wForm.TV_Dest.Left * 4, wForm.TV_Dest.Width)
        Assert.Equal(wForm.GroupBoxSource.Height - wForm.TB_PGM.Top - wForm.TB_PGM.Left, wForm.TB_PGM.Height)
    End Sub

    <Fact>
    Public Sub Grid_ColumnPerLanguageWithSortedProgramsSideBySide()
        Dim wForm = Ouvrir()
        Dim wGrille = wForm.TB_PGM
        Assert.Equal({"ENG", "FRA"}, wGrille.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray())
        ' Rows are the sorted union of program names, A0, P1 and P2. Each column fills only the
        ' rows whose name it has, so ENG has no A0 cell value and FRA has no P2.
        Assert.Equal(3, wGrille.RowCount)
        Assert.Equal({Nothing, "A0"}, {wGrille.Rows(0).Cells(0).Value, wGrille.Rows(0).Cells(1).Value})
        Assert.Equal({"P1", "P1"}, {wGrille.Rows(1).Cells(0).Value, wGrille.Rows(1).Cells(1).Value})
        Assert.Equal({"P2", Nothing}, {wGrille.Rows(2).Cells(0).Value, wGrille.Rows(2).Cells(1).Value})
        Assert.True(wGrille.Rows(0).Cells(0).Style.Font.Bold)

        ' Browse, then Cancel: a source without language empties the grid, one whose PGM is empty keeps its column.
        Dim wAutre = Path.Combine(wRacine, "other")
        Directory.CreateDirectory(wAutre)
        wForm.TB_Src.Text = wAutre
        ' The Cancel leaves TB_Src as typed, and the test expects the grid to be rebuilt from it
        ' anyway.
        Fermer(Sub() wForm.Bt_Src.PerformClick())
        Assert.Equal(0, wGrille.ColumnCount)
        Directory.CreateDirectory(Path.Combine(wAutre, "#ENG/PGM"))
        Fermer(Sub() wForm.Bt_Src.PerformClick())
        Assert.Equal("ENG", wGrille.Columns.Cast(Of DataGridViewColumn).Single().HeaderText)
        Assert.Equal(0, wGrille.RowCount)
    End Sub

    <Fact>
    Public Sub Pick_SelectedCellBoldUnselectedStruckEmptyNotKept()
        Dim wForm = Ouvrir()
        Dim wGrille = wForm.TB_PGM
        Dim wCliquer = Sub(wLigne As Integer, wColonne As Integer)
                           ' The click lands 5 pixels inside the cell's top-left corner. Mouse
                           ' down and mouse up are raised in turn, as a real click produces.
                           Dim wCase = wGrille.GetCellDisplayRectangle(wColonne, wLigne, False)
                           Dim wSouris As New MouseEventArgs(MouseButtons.Left, 1, wCase.X + 5, wCase.Y + 5, 0)
                           Declencher(wGrille, "OnMouseDown", wSouris)
                           Declencher(wGrille, "OnMouseUp", wSouris)
                       End Sub
        ' Row 2 of the FRA column holds no program, so clicking it must not select it.
        wCliquer(2, 1)
        Assert.False(wGrille.Rows(2).Cells(1).Selected)
        wCliquer(1, 1)
        Assert.True(wGrille.Rows(1).Cells(1).Selected)
        Assert.True(wGrille.Rows(1).Cells(1).Style.Font.Bold)
        ' A click without CTRL deselects the cell chosen before.
        wCliquer(2, 0)
        Assert.False(wGrille.Rows(1).Cells(1).Selected)
        Assert.True(wGrille.Rows(1).Cells(1).Style.Font.Strikeout)
        ' A CTRL+Click on a chosen cell leaves it unselected.
        wGrille.Rows(2).Cells(0).Selected = False
        Declencher(wGrille, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(0, 2, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.True(wGrille.Rows(2).Cells(0).Style.Font.Strikeout)
    End Sub

    <Fact>
    Public Sub CardTree_ProgramsOnlyThenAllFilesWithTooltip()
        Directory.CreateDirectory(Path.Combine(wDest, "#ENG/PGM/P1"))
        Directory.CreateDirectory(Path.Combine(wDest, "#ENG/SOUNDS"))
        Directory.CreateDirectory(Path.Combine(wDest, "OTHER"))
        File.WriteAllText(Path.Combine(wDest, "readme.txt"), "hello")
        File.WriteAllText(Path.Combine(wDest, "#notes.txt"), "")
        File.WriteAllText(Path.Combine(wDest, "#ENG/PGM/notes.txt"), "")
        ' Wrapping Ouvrir in Fermer checks that startup opens no dialog.
        Dim wForm As Form1 = Nothing
        Assert.Empty(Fermer(Sub() wForm = Ouvrir()))
        Dim wArbre = wForm.TV_Dest
        ' Only the program path is expected here. SOUNDS, OTHER, the root files and the notes.txt
        ' under PGM stay out.
        Assert.Equal({"#ENG", "PGM", "P1"}, Noeuds(wArbre.Nodes).Select(Function(n) n.Text).ToArray())
        ' Or does not short-circuit, but both sides are plain reads. The test expects every node
        ' that has children to be expanded.
        Assert.True(Noeuds(wArbre.Nodes).All(Function(n) n.Nodes.Count = 0 Or n.IsExpanded))

        wForm.RadioButton2.PerformClick()
        Dim wTous = Noeuds(wArbre.Nodes)
        ' The display order is not checked, so the texts are sorted first. Ordinal order puts #
        ' before capitals and capitals before lower case.
        Assert.Equal({"#ENG", "#notes.txt", "OTHER", "P1", "PGM", "SOUNDS", "notes.txt", "readme.txt"}, wTous.Select(Function(n) n.Text).OrderBy(Function(t) t, StringComparer.Ordinal).ToArray())
        ' The tooltip of a text file is expected to hold its contents, here "hello".
        Assert.Equal("hello", wTous.Single(Function(n) n.Text = "readme.txt").ToolTipText)

        wForm.RadioButton1.PerformClick()
        Assert.Equal(3, Noeuds(wArbre.Nodes).Count)
    End Sub

    <Fact>
    Public Sub Play_DoubleClickOnWavNodeSendsItsSamplesToTheSoundDevice()
        ' ALSA_CONFIG_PATH (tests/asound.conf) points the default device at this file.
        Dim wSortie = "/tmp/notaumatic-sound.raw"
        ' Deleting the file keeps the wait loop from accepting output left by an earlier run.
        File.Delete(wSortie)
        ' There are 16000 sample bytes, counting 0 to 250 and starting again, so a byte out of
        ' place would change the content.
        Dim wEchantillons = Enumerable.Range(0, 16000).Select(Function(i) CByte(i Mod 251)).ToArray()
        Using wWav As New BinaryWriter(File.Create(Path.Combine(wDest, "beep.wav")))
            ' This is a standard RIFF/WAVE PCM header. The RIFF size is 36 plus the data length.
            ' Integer literals are written as 4 bytes and CShort values as 2. The fmt chunk
            ' declares PCM, mono, 8000 Hz, 16000 bytes per second, block align 2 and 16 bits, so
            ' the data is one second of sound.
            wWav.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : wWav.Write(36 + 16000) : wWav.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            wWav.Write(16) : wWav.Write(CShort(1)) : wWav.Write(CShort(1)) : wWav.Write(8000) : wWav.Write(16000) : wWav.Write(CShort(2)) : wWav.Write(CShort(16))
            wWav.Write(Text.Encoding.ASCII.GetBytes("data")) : wWav.Write(16000) : wWav.Write(wEchantillons)
        End Using
        Dim wForm = Ouvrir()
        wForm.RadioButton2.PerformClick()
        Dim wNoeud = Noeuds(wForm.TV_Dest.Nodes).Single(Function(n) n.Text = "beep.wav")
        Declencher(wForm.TV_Dest, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(wNoeud, MouseButtons.Left, 2, 0, 0))
        ' The device's last period reaches the file only when it closes, so the first ones are compared.
        Dim wFin = Date.Now.AddSeconds(10)
        ' The loop polls every 100 ms for up to 10 s until 4000 bytes, a quarter second, have
        ' arrived. On timeout, the read below either throws or returns fewer bytes and the
        ' assertion fails.
        While Date.Now < wFin AndAlso (Not File.Exists(wSortie) OrElse New FileInfo(wSortie).Length < 4000)
            Threading.Thread.Sleep(100)
        End While
        Dim wJoue As Byte()
        ' FileShare.ReadWrite lets the file be read while the device may still have it open for
        ' writing.
        Using wFichier As New FileStream(wSortie, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            wJoue = New BinaryReader(wFichier).ReadBytes(4000)
        End Using
        Assert.Equal(wEchantillons.Take(4000), wJoue)
    End Sub

    <Fact>
    Public Sub Generate_CopiesSystemFilesAndChosenProgramsThenDone()
        Dim wForm = Ouvrir()
        Dim wGrille = wForm.TB_PGM
        wGrille.ClearSelection()
        ' Row 2 of column 0 is ENG's P2, so it is the only program chosen.
        wGrille.Rows(2).Cells(0).Selected = True
        wForm.Btn_Generer.PerformClick()
        Assert.Equal("Done", wForm.Btn_Generer.Text)
        Assert.True(File.Exists(Path.Combine(wDest, "welcome.wav")))
        Assert.True(File.Exists(Path.Combine(wDest, "PARAM.TXT")))
        Assert.False(File.Exists(Path.Combine(wDest, "bienvenu.wav")))
        Assert.True(File.Exists(Path.Combine(wDest, "#ENG/ERRORS/e.wav")))
        Assert.True(File.Exists(Path.Combine(wDest, "#ENG/SOUNDS/s.wav")))
        Assert.Equal({"P2"}, Directory.GetDirectories(Path.Combine(wDest, "#ENG/PGM")).Select(Function(d) Path.GetFileName(d)).ToArray())
        ' No FRA program is chosen, so the test expects no FRA folder at all, not even ERRORS or
        ' SOUNDS.
        Assert.False(Directory.Exists(Path.Combine(wDest, "#FRA")))
        Assert.Contains(Noeuds(wForm.TV_Dest.Nodes), Function(n) n.Text = "P2")
        ' A second click is expected to put the label back.
        wForm.Btn_Generer.PerformClick()
        Assert.Equal("SD card generation", wForm.Btn_Generer.Text)
    End Sub

    <Fact>
    Public Sub Params_WrittenByGenerationAreReadBackAtNextStart()
        Dim wForm = Ouvrir()
        wForm.RadioButton3.Checked = True
        wForm.TB_SSID.Text = "net"
        wForm.TB_PW.Text = "secret"
        wForm.TB_IP.Text = "127.0.0.1"
        wForm.TB_URL.Text = "http://localhost/"
        wForm.CB_WIFI.Checked = True
        wForm.CB_NRT.Checked = False
        wForm.TB_PGM.ClearSelection()
        wForm.Btn_Generer.PerformClick()
        ' PARAM.TXT is checked in the source folder here, while the generation test checks the
        ' destination. The expected text includes the CRLF line ends.
        Assert.Contains("NBFEUIL=2" & vbCrLf & "SSID=net" & vbCrLf, File.ReadAllText(Path.Combine(wSrc, "PARAM.TXT")))

        Dim wSuivant = Ouvrir()
        Assert.True(wSuivant.RadioButton3.Checked)
        Assert.Equal({"net", "secret", "127.0.0.1", "http://localhost/"}, {wSuivant.TB_SSID.Text, wSuivant.TB_PW.Text, wSuivant.TB_IP.Text, wSuivant.TB_URL.Text})
        Assert.True(wSuivant.CB_WIFI.Checked)
        Assert.False(wSuivant.CB_NRT.Checked)
    End Sub

    <Fact>
    Public Sub Params_WithoutFileFieldsStayAndConsoleSaysSo()
        Dim wConsole As New StringWriter()
        Dim wAvant = Console.Out
        ' Console.SetOut affects the whole process, so Finally restores it even when an assertion
        ' fails.
        Console.SetOut(wConsole)
        Try
            ' A fresh source has no PARAM.TXT, so the fields are expected to stay empty with
            ' neither radio button checked.
            Dim wForm = Ouvrir()
            Assert.Equal("", wForm.TB_SSID.Text)
            Assert.False(wForm.RadioButton1T.Checked Or wForm.RadioButton3.Checked)
        Finally
            Console.SetOut(wAvant)
        End Try
        Assert.Contains("The file could not be read:", wConsole.ToString())
    End Sub
End Class
