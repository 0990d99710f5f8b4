' Prepares an SD card from a source folder of programs. The source is scanned for language folders
' named "#" plus three characters that contain PGM, and their program folders are shown in a grid
' where the user picks cells. On generation, the settings are written to PARAM.TXT in the source,
' the destination can be formatted, and then the system files, the picked languages and their
' chosen program folders are copied. Form1_Load reads the settings back into the controls, and
' SetupTB rebuilds the grid whenever the source is chosen. c_Dest, built on TV_Dest, is cleared
' and relisted from TB_Dest with the wProgOnly flag after each change of destination, listing mode
' or generation.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Created in Form1_Load and replaced by a new instance on TV_Dest in Btn_Generer_Click and
    ''' RadioButton_Click; BT_Dest_Click reuses whatever instance is current.
    ''' </summary>
    Dim c_Dest As ListerRepertoire
#Region "Evènement fenêtre"


    ''' <summary>
    ''' Handles the source button. SetupTB runs even when the dialog is cancelled, so the grid is
    ''' always rebuilt from the current TB_Src text.
    ''' </summary>
    Private Sub Bt_Rep_Click(sender As Object, e As EventArgs) Handles Bt_Src.Click

        FolderBrowserDialog_Rep = New FolderBrowserDialog With {
            .Description = "Select programs directory",
            .ShowNewFolderButton = False
        }
        Dim wResultat As DialogResult = FolderBrowserDialog_Rep.ShowDialog
        If wResultat = DialogResult.OK Then
            TB_Src.Text = FolderBrowserDialog_Rep.SelectedPath
        End If
        SetupTB()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Or evaluates both tests; a window starting left of or above the screen origin is moved
        ' to the top-left corner.
        If Me.Location.X < 0 Or Me.Location.Y < 0 Then
            Me.Left = 0
            Me.Top = 0
        End If
        ' The grid is filled before the destination is listed; wProgOnly is already True from its
        ' initialiser, so the first listing uses the programs-only mode and is expanded.
        SetupTB()
        c_Dest = New ListerRepertoire(TV_Dest)
        c_Dest.ListerMesRepertoire(TB_Dest.Text, Nothing, wProgOnly)
        If wProgOnly Then c_Dest.Expand()

        ' Read  the contents of the text file.
        Try
            ' Any failure, such as a missing file, only reaches the console, and settings read
            ' before the failure keep their new values.
            Using sr As StreamReader = New StreamReader(TB_Src.Text & "\Param.txt")
                Dim line As String
                line = sr.ReadToEnd()

                ' InStr is 1-based, so adding 7 gives the 0-based index just after "NBFEUIL=": at
                ' position 1 the value is at index 8. The writer emits 1 or 2, and anything but
                ' "1" selects RadioButton3.
                If line.ElementAt(InStr(line, "NBFEUIL") + 7) = "1" Then
                    RadioButton1T.Checked = True
                Else
                    RadioButton3.Checked = True
                End If
                ' "SSID=" has five characters, so a 1-based match at p gives a value starting at
                ' 0-based p-1+5 = p+4; "PW=" below uses p+2 the same way.
                Dim s As String = line.Substring(InStr(line, "SSID=") + 4)
                ' InStr returns the 1-based position of the CR, so subtracting one gives the value
                ' length: "ABC" & vbCrLf gives 4-1=3. Each value must end with CRLF, which the
                ' writer in Btn_Generer_Click uses on every platform.
                TB_SSID.Text = s.Substring(0, InStr(s, vbCrLf) - 1)
                s = line.Substring(InStr(line, "PW=") + 2)
                TB_PW.Text = s.Substring(0, InStr(s, vbCrLf) - 1)
                s = line.Substring(InStr(line, "IPSERVER=") + 8)
                TB_IP.Text = s.Substring(0, InStr(s, vbCrLf) - 1)
                s = line.Substring(InStr(line, "URLSERVER=") + 9)
                TB_URL.Text = s.Substring(0, InStr(s, vbCrLf) - 1)

                ' WIFI and NRT are searched at a line start, so a value holding their text, such
                ' as SSID "MYWIFI", is skipped. The line feed adds one to the offset.
                If line.ElementAt(InStr(line, vbLf & "WIFI=") + 5) = "1" Then
                    CB_WIFI.Checked = True
                Else
                    CB_WIFI.Checked = False
                End If

                If line.ElementAt(InStr(line, vbLf & "NRT=") + 4) = "1" Then
                    CB_NRT.Checked = True
                Else
                    CB_NRT.Checked = False
                End If

                Console.WriteLine(line)
            End Using
        Catch ex As Exception
            Console.WriteLine("The file could not be read:")
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Suggests the first ready removable drive as the start folder. If none is ready, For Each
    ''' leaves d on the last drive listed.
    ''' </summary>
    Private Sub BT_Dest_Click(sender As Object, e As EventArgs) Handles BT_Dest.Click
        Dim d As System.IO.DriveInfo
        Dim drv As System.IO.DriveInfo()
        Dim wResultat As DialogResult


        drv = DriveInfo.GetDrives()
        For Each d In drv
            ' And evaluates IsReady on every drive, not only the removable ones.
            If d.DriveType = DriveType.Removable And d.IsReady Then
                Exit For
            End If
        Next
        ' With no drives at all d stays Nothing, reading d.Name throws, and the general handler
        ' shows it; wResultat then keeps its default, which is not OK, so TB_Dest is unchanged.
        Try
            FolderBrowserDialog_Dest = New FolderBrowserDialog With {
                .SelectedPath = d.Name,
                .Description = "Select destination directory (SD card)",
                .ShowNewFolderButton = False
        }
            wResultat = FolderBrowserDialog_Dest.ShowDialog

        Catch ex As DirectoryNotFoundException
            Exit Sub
        Catch ex As Exception
            MsgBox("Error : " & ex.Message, MsgBoxStyle.Critical)
        End Try

        If wResultat = DialogResult.OK Then
            TB_Dest.Text = FolderBrowserDialog_Dest.SelectedPath
        End If
        ' The tree is relisted even after a cancel, using the current mode.
        c_Dest.Clear()
        c_Dest.ListerMesRepertoire(TB_Dest.Text, Nothing, wProgOnly)
        If wProgOnly Then TV_Dest.ExpandAll()
    End Sub

    ''' <summary>
    ''' Writes the settings, optionally formats the destination, then copies system files and each
    ''' picked language. After a full run the button reads "Done", and the next click only resets
    ''' its label.
    ''' </summary>
    Private Sub Btn_Generer_Click(sender As Object, e As EventArgs) Handles Btn_Generer.Click
        Dim wLettreLecteurDest As String
        Dim wReponseFormat As DialogResult
        Dim wFichiersSysteme() As String
        Dim wResultat As Boolean
        Dim J As Integer
        Dim I As Integer

        If Btn_Generer.Text = "Done" Then
            Btn_Generer.Text = "SD card generation"
            Exit Sub
        End If
        ' The settings are always written to the source first, so the PARAM.TXT copied below
        ' carries them. CRLF line ends and the one-key-per-line order let Form1_Load find WIFI and
        ' NRT after a line feed.
        Using wFichierParam As StreamWriter = New StreamWriter(TB_Src.Text & "\PARAM.TXT")
            wFichierParam.NewLine = vbCrLf
            wFichierParam.WriteLine("LANGUE=1")
            wFichierParam.WriteLine("PROGRAMME=1")
            wFichierParam.WriteLine("JUGE=1")
            wFichierParam.WriteLine("VOL=1")
            wFichierParam.WriteLine("DOSSARD=1")
            wFichierParam.WriteLine("NBFEUIL=" & IIf(RadioButton1T.Checked, 1, 2))
            wFichierParam.WriteLine("SSID=" & TB_SSID.Text)
            wFichierParam.WriteLine("PW=" & TB_PW.Text)
            wFichierParam.WriteLine("IPSERVER=" & TB_IP.Text)
            wFichierParam.WriteLine("URLSERVER=" & TB_URL.Text)
            wFichierParam.WriteLine("WIFI=" & IIf(CB_WIFI.Checked, 1, 0))
            wFichierParam.WriteLine("NRT=" & IIf(CB_NRT.Checked, 1, 0))
        End Using

        ' The drive letter is the first character of the destination path, such as "G:\". A
        ' destination without a drive letter passes when its folder exists.
        wLettreLecteurDest = Strings.Left(TB_Dest.Text, 1)

        ' And evaluates both checks. "G:\Cards" fails only when neither "G:\" nor the folder
        ' itself exists.
        If Not Directory.Exists(wLettreLecteurDest & ":\") And Not Directory.Exists(TB_Dest.Text) Then
            MessageBox.Show("Device """ & UCase(wLettreLecteurDest) & """ do not exists", "Notaumatic", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        ' Only letters from E upward are offered formatting, so drives A to D are never formatted
        ' here.
        If UCase(wLettreLecteurDest) >= "E" Then
            wReponseFormat = MessageBox.Show("Do you want to format """ & UCase(wLettreLecteurDest) & """ ?" & vbCrLf & "All datas will be lost.", "WARNING !", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If wReponseFormat = DialogResult.Yes Then
                Dim wFormatProcess As Process
                Dim wProcessStartInfo As ProcessStartInfo = New ProcessStartInfo()
                wProcessStartInfo.FileName = "format.com"
                ' Quick format to FAT32 with volume label NOTAUMAT.
                wProcessStartInfo.Arguments = wLettreLecteurDest & ": /fs:FAT32 /v:NOTAUMAT /q "
                wProcessStartInfo.UseShellExecute = False
                wProcessStartInfo.CreateNoWindow = True
                wProcessStartInfo.RedirectStandardOutput = True
                wProcessStartInfo.RedirectStandardInput = True

                Btn_Generer.Text = "Formatting"
                wFormatProcess = Process.Start(wProcessStartInfo)
                Dim wFormatProcessInput As StreamWriter = wFormatProcess.StandardInput
                ' A single Enter is written to format's input to answer its prompt. WaitForExit
                ' blocks the window until formatting ends, and DoEvents afterwards repaints the
                ' new label.
                wFormatProcessInput.Write(vbCrLf)
                wFormatProcess.WaitForExit()
                wFormatProcessInput.Close()
                wFormatProcess.Dispose()
                ' The tree is emptied because the listed contents were erased.
                c_Dest.Clear()
                Btn_Generer.Text = "Formatting done"
                System.Windows.Forms.Application.DoEvents()
            End If
        End If

        ' Files missing from the source are skipped without notice; existing copies on the card
        ' are overwritten.
        wFichiersSysteme = {"bienvenu.wav", "welcome.wav", "test.wav", "PARAM.TXT", "PARAM_HD.SAV"}
        For J = 0 To UBound(wFichiersSysteme)
            If File.Exists(TB_Src.Text & "\" & wFichiersSysteme(J)) Then
                ' Only a missing directory is caught; it stops the run, and files already copied
                ' stay on the card.
                Try
                    My.Computer.FileSystem.CopyFile(TB_Src.Text & "\" & wFichiersSysteme(J),
                                                       TB_Dest.Text & "\" & wFichiersSysteme(J),
                                                   True)
                Catch ex As DirectoryNotFoundException
                    MsgBox("Error : " & ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try
                Btn_Generer.Text = "File : " & wFichiersSysteme(J)
                System.Windows.Forms.Application.DoEvents()
            End If
        Next

        For K = 0 To TB_PGM.ColumnCount - 1
            wResultat = False
            For I = 0 To TB_PGM.RowCount - 1
                If TB_PGM.Rows(I).Cells(K).Selected Then
                    wResultat = True
                    Exit For
                End If
            Next
            If wResultat Then

                Try
                    ' Creates "#" plus the three-letter header, e.g. "#ENG", on the card.
                    My.Computer.FileSystem.CreateDirectory(TB_Dest.Text & "\#" & TB_PGM.Columns(K).HeaderText)
                Catch ex As DirectoryNotFoundException
                    MsgBox("Error : " & ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                Btn_Generer.Text = "Language directory : " & TB_PGM.Columns(K).HeaderText
                System.Windows.Forms.Application.DoEvents()

                ' A missing ERRORS or SOUNDS folder only warns; the other folders of that language
                ' are still copied.
                If Not Directory.Exists(TB_Src.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\ERRORS") Then
                    MessageBox.Show("Directory 'ERRORS' not found", "WARNING !", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Else
                    Btn_Generer.Text = "Directory : " & TB_PGM.Columns(K).HeaderText & "\ERRORS"
                    System.Windows.Forms.Application.DoEvents()

                    My.Computer.FileSystem.CopyDirectory(TB_Src.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\ERRORS",
                                                                 TB_Dest.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\ERRORS", True)
                End If

                My.Computer.FileSystem.CreateDirectory(TB_Dest.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\PGM")

                For I = I To TB_PGM.RowCount - 1
                    If TB_PGM.Rows(I).Cells(K).Selected Then
                        Btn_Generer.Text = "Directory : " & TB_PGM.Columns(K).HeaderText & "\PGM"
                        System.Windows.Forms.Application.DoEvents()
                        ' The selected cell's text is the program folder name, copied with
                        ' overwrite from the source PGM folder to the same place on the card.
                        My.Computer.FileSystem.CopyDirectory(TB_Src.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\PGM\" & TB_PGM.Rows(I).Cells(K).Value,
                                                         TB_Dest.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\PGM\" & TB_PGM.Rows(I).Cells(K).Value, True)
                    End If
                Next
                If Not Directory.Exists(TB_Src.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\SOUNDS") Then
                    MessageBox.Show("Directory 'SOUNDS' not found", "WARNING !", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Else
                    Btn_Generer.Text = "Directory : " & TB_PGM.Columns(K).HeaderText & "\SOUNDS"
                    System.Windows.Forms.Application.DoEvents()
                    My.Computer.FileSystem.CopyDirectory(TB_Src.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\SOUNDS",
                                                     TB_Dest.Text & "\#" & TB_PGM.Columns(K).HeaderText & "\SOUNDS", True)
                End If
            End If
        Next
        Btn_Generer.Text = "Done"
        ' A fresh lister on the same tree shows the card's new contents.
        c_Dest = New ListerRepertoire(TV_Dest)
        c_Dest.Clear()
        c_Dest.ListerMesRepertoire(TB_Dest.Text, Nothing, wProgOnly)
        If wProgOnly Then c_Dest.Expand()

    End Sub

    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        'Adapter la position et la largeur du groupbox Dest par rapport à la largeur du formulaire

        GroupBoxDest.Left = GroupBoxSource.Width + (GroupBoxSource.Left * 2)
        ' Width left for Dest is the form width minus the two other boxes and four margins equal
        ' to Source's left. For example, 1000-300-250-4*10 = 410.
        GroupBoxDest.Width = Me.Width - GroupBoxSource.Width - GroupBoxParam.Width - GroupBoxSource.Left * 4

        GroupBoxDest.Left = GroupBoxParam.Left + GroupBoxParam.Width

        'Adapter la hauteur des 3 groupbox par rapport à la position du bouton en bas
        GroupBoxDest.Height = Btn_Generer.Top - GroupBoxDest.Top
        GroupBoxSource.Height = GroupBoxDest.Height
        GroupBoxParam.Height = GroupBoxDest.Height

        'Adapter la largeur et la hauteur du treeview du groupbox Dest
        TV_Dest.Width = GroupBoxDest.Width - TV_Dest.Left * 4
        ' The tree stops at the top of RadioButton1 so the mode buttons stay visible.
        TV_Dest.Height = RadioButton1.Top - TV_Dest.Top

        'Adapter la hauteur du DataGridView du groupbox Source
        TB_PGM.Height = GroupBoxSource.Height - TB_PGM.Top - TB_PGM.Left
    End Sub

    ''' <summary>
    ''' The initialiser runs before Form1_Load, so the first listing is in programs-only mode.
    ''' </summary>
    Dim wProgOnly As Boolean = True
    Private Sub RadioButton_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click, RadioButton2.Click
        ' RadioButton1 selects the programs-only listing, which is also expanded; RadioButton2
        ' lists without that flag.
        wProgOnly = RadioButton1.Checked
        c_Dest = New ListerRepertoire(TV_Dest)
        c_Dest.Clear()
        c_Dest.ListerMesRepertoire(TB_Dest.Text, Nothing, wProgOnly)
        If wProgOnly Then c_Dest.Expand()
    End Sub
#End Region

#Region "DatagridView"
    ''' <summary>
    ''' Rebuilds TB_PGM with one column per language and rows of program folder names. It is called
    ''' at load and after each source choice.
    ''' </summary>
    Private Sub SetupTB()
        ' Charge les dossiers avec langues
        Dim wLangues() As String = {""}
        Dim wNbLangues As Integer = 0

        Try
            For Each wFichier In Directory.GetFileSystemEntries(TB_Src.Text)
                ' Removing the source path and the separators leaves the bare folder name, e.g.
                ' "#ENG".
                Dim wReduitTexte As String = Mid(wFichier, Len(TB_Src.Text) + 1)
                wReduitTexte = Replace(wReduitTexte, Path.DirectorySeparatorChar, "")

                If Not File.Exists(wFichier) Then
                    ' Only folders of exactly four characters starting with "#" count: "#ENG"
                    ' qualifies, "#EN" and "#ENGL" do not. The header keeps the last three
                    ' characters.
                    If Strings.Left(wReduitTexte, 1) = "#" And Len(wReduitTexte) = 4 Then
                        Dim s As String = TB_Src.Text & "\" & wReduitTexte & "\PGM"

                        If Directory.Exists(s) Then
                            wNbLangues += 1
                            ReDim Preserve wLangues(wNbLangues - 1)
                            wLangues(wNbLangues - 1) = Strings.Right(wReduitTexte, 3)
                        End If
                    End If
                End If
            Next
        Catch ex1 As UnauthorizedAccessException
            ' An unreadable source leaves the grid as it was.
            Exit Sub
        Catch ex As Exception
            ' Other errors are shown, then the grid is built from the languages found before the
            ' error.
            MsgBox("Error : " & ex.Message, MsgBoxStyle.Critical)
        End Try

        ' Without a language the grid of the previous source is emptied, so nothing of it is
        ' copied.
        If wNbLangues = 0 Then
            TB_PGM.ColumnCount = 0
            Exit Sub
        End If

        ' Rows are cleared before the column count changes, so no old program names remain.
        TB_PGM.Rows.Clear()
        TB_PGM.ColumnCount = wNbLangues

        ' Définie le style des entêtes de colonnes
        With TB_PGM.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font(TB_PGM.Font, FontStyle.Bold)
        End With
        ' Propriétés du DataGridView
        With TB_PGM
            .Name = "TB_PGM"
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
            .RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            ' Selection colours equal the normal ones, so only the font set in TB_PGM_CellMouseUp
            ' shows which cells are chosen.
            .DefaultCellStyle.SelectionBackColor = .DefaultCellStyle.BackColor
            .DefaultCellStyle.SelectionForeColor = .DefaultCellStyle.ForeColor
            .GridColor = Color.Black
            .RowHeadersVisible = False
            For N = 1 To wNbLangues
                .Columns(N - 1).HeaderText = wLangues(N - 1)
            Next
            ' The grid's default font is struck through, so unchosen cells look crossed out until
            ' TB_PGM_CellMouseUp makes chosen ones bold.
            .Font = New Font(TB_PGM.DefaultCellStyle.Font, FontStyle.Strikeout)
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .MultiSelect = True
            ' Sized from the first column's width, e.g. 3 columns of 100 give 3*(100+7) = 321.
            .Width = .ColumnCount * (.Columns(0).Width + 7)
        End With

        ' Changing the width raises Resize, so Form1_Resize lays out the group boxes again around
        ' the new grid width.
        Me.Width += 1

        ' Chargement des programmes
        Dim wProgs() As String = {""}
        ' Starts at -1, so the first ReDim Preserve wProgs(0) overwrites the empty slot and
        ' wNbrProgs is always the last index.
        Dim wNbrProgs As Integer = -1
        For N = 0 To wNbLangues - 1
            Dim s As String = TB_Src.Text & "\#" & wLangues(N) & "\PGM"

            If Not Directory.Exists(s) Then
                Continue For
            End If

            For Each wPgm In Directory.GetFileSystemEntries(s)
                ' After the source path, "\#ENG\PGM\" has ten characters, so starting at Len+10
                ' keeps "\name". Removing separators leaves "name".
                Dim wReduitTexte As String = Mid(wPgm, Len(TB_Src.Text) + 10)
                wReduitTexte = Replace(wReduitTexte, Path.DirectorySeparatorChar, "")
                If Not File.Exists(wPgm) Then
                    wNbrProgs += 1
                    ReDim Preserve wProgs(wNbrProgs)
                    ' Each name is tagged "$$$" plus its language's column index, e.g. "SKI$$$1".
                    wProgs(wNbrProgs) = wReduitTexte & "$$$" & N
                End If
            Next
        Next
        ' Without a program the columns stay empty; wProgs only holds its empty first slot.
        If wNbrProgs < 0 Then Exit Sub
        ' Sorting groups equal names in column order: "A$$$0", "A$$$1", "B$$$0".
        Array.Sort(wProgs)

        Dim wPosLanguePrec As Integer = 999
        Dim wNumLigne As Integer = -1
        For N = LBound(wProgs) To UBound(wProgs)
            ' Only the last character is read as the index, so column indexes range over 0 to 9.
            Dim wPosLangue As Integer = Val(Strings.Right(wProgs(N), 1))
            Dim wProg As String = Strings.Left(wProgs(N), InStr(wProgs(N), "$$$") - 1)
            ' A new row starts when the index does not rise; 999 forces the first one. "A$$$0",
            ' "A$$$1", "B$$$0" give A in columns 0 and 1 of row 0 and B in row 1. Rows depend only
            ' on index order, so "A$$$0" then "B$$$1" share one row.
            If wPosLangue <= wPosLanguePrec Then
                'Nouvelle ligne
                TB_PGM.Rows.Add()
                wNumLigne += 1
            End If
            wPosLanguePrec = wPosLangue
            TB_PGM.Rows(wNumLigne).Cells(wPosLangue).Value = wProg
        Next

        ' Marks the first cell bold as chosen, the same mark TB_PGM_CellMouseUp gives selected
        ' cells.
        TB_PGM.Rows(0).Cells(0).Style.Font = New Font(TB_PGM.DefaultCellStyle.Font, FontStyle.Bold)

    End Sub

    Private Sub TB_PGM_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles TB_PGM.CellMouseUp
        ' Header clicks have index -1 and change no marks.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        ' The marks follow the mouse up, which comes after the click's selection on every
        ' platform. Mono raises CellClick on mouse down, before the selection.
        ' Police barrée ou grasse
        ' A click without CTRL deselects the other cells, so every cell's mark is set again.
        For Each wLigne As DataGridViewRow In TB_PGM.Rows
            For Each wCase As DataGridViewCell In wLigne.Cells
                With wCase
                    If .Selected = False Then
                        .Style.Font = New Font(TB_PGM.DefaultCellStyle.Font, FontStyle.Strikeout)
                    Else
                        .Style.Font = New Font(TB_PGM.DefaultCellStyle.Font, FontStyle.Bold)
                    End If
                End With
            Next
        Next
        ' An empty cell cannot stay selected, so Btn_Generer_Click never counts it as a chosen
        ' program.
        If TB_PGM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "" Then
            TB_PGM.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = False
            Exit Sub
        End If
    End Sub
#End Region

#Region "TreeView"
    Private Sub TV_Dest_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TV_Dest.NodeMouseDoubleClick
        ' The node's Tag holds a file path; only existing files ending in WAV, in any case, are
        ' played.
        If UCase(Strings.Right(e.Node.Tag, 3)) <> "WAV" Then Exit Sub
        If Not File.Exists(e.Node.Tag) Then Exit Sub
        My.Computer.Audio.Play(e.Node.Tag)
    End Sub
#End Region

End Class
