' Recursively fills a TreeView with the files and sub-folders of a directory, one node per entry.
' ListerMesRepertoire walks the folder and calls itself for each listed sub-folder, passing the
' new node as the parent. AddNode adds each node through the TreeView's Invoke, so the walk can
' run off the UI thread.
Imports System.IO

Public Class ListerRepertoire
    Dim TheTreeview As Windows.Forms.TreeView
    Private Delegate Function TN_Delegate(ByVal a As TreeNode) As Integer
    Public Sub New(ByVal TV As TreeView)
        TheTreeview = TV
    End Sub
    Public Sub Clear()
        ''On efface la treeview
        TheTreeview.Nodes.Clear()
    End Sub
    Public Sub Expand()
        TheTreeview.ExpandAll()
    End Sub
    Public Sub ListerMesRepertoire(ByVal Rep As String, ByVal Parent As TreeNode, ByVal ProgOnly As Boolean)
        ''On liste le contenu du repertoire REP (en FICHIERS et SOUS-REPERTOIRES)
        Try
            For Each Chemin As String In Directory.GetFileSystemEntries(Rep)
                ''Le fichier est juste dans le répertoire, on la retire
                Dim Nom As String = Mid(Chemin, Len(Rep) + 1)
                Nom = Replace(Nom, Path.DirectorySeparatorChar, "")
                If File.Exists(Chemin) And ProgOnly = False Then
                    Dim tt As String = ""
                    ' Only the last three characters are compared, case-insensitively. A text
                    ' file's whole content becomes its tooltip.
                    If UCase(Right(Chemin, 3)) = "TXT" Then tt = My.Computer.FileSystem.ReadAllText(Chemin)
                    If UCase(Right(Chemin, 3)) = "WAV" Then tt = "Double-cliquer pour jouer le son"
                    AddNode(Nom, True, Parent, tt, Chemin)
                ElseIf Not File.Exists(Chemin) Then
                    ' In ProgOnly mode a folder is kept only if its name starts with "#", equals
                    ' "PGM", or sits under a "PGM" node. A folder that is not kept is not
                    ' descended into, so its whole subtree is skipped.
                    Dim Ok As Boolean = (ProgOnly = False)
                    If Left(Nom, 1) = "#" Then Ok = True
                    If Nom = "PGM" Then Ok = True
                    ' Below a node whose text starts with "PGM", every folder is listed, even in
                    ' ProgOnly mode.
                    If Not IsNothing(Parent) Then If Left(Parent.Text, 3) = "PGM" Then Ok = True
                    If Ok Then
                        Dim n As TreeNode = AddNode(Nom, False, Parent, "", "")
                        ListerMesRepertoire(Chemin, n, ProgOnly)
                    End If
                End If
            Next
        Catch ex3 As DirectoryNotFoundException
        Catch ex2 As UnauthorizedAccessException
        Catch ex As Exception
            MsgBox("Erreur : " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Function AddNode(ByVal StrNom As String, ByVal BlFile As Boolean, ByVal Parent As TreeNode, ByVal tT As String, ByVal monTag As String) As TreeNode
        Try
            Dim Result As TreeNode
            If (Parent IsNot Nothing) Then
                Dim NewItem As New TreeNode
                NewItem.Text = StrNom
                NewItem.ToolTipText = tT
                NewItem.Tag = monTag

                With TheTreeview
                    ' TN_Delegate matches TreeNodeCollection.Add(TreeNode) returning the index.
                    ' Invoke runs it on the thread that owns the TreeView.
                    .Invoke(New TN_Delegate(AddressOf Parent.Nodes.Add), New Object() {NewItem})
                End With

                Result = NewItem
            Else
                Dim NewItem As New TreeNode
                NewItem.Text = StrNom
                NewItem.ToolTipText = tT
                NewItem.Tag = monTag

                With TheTreeview
                    .Invoke(New TN_Delegate(AddressOf TheTreeview.Nodes.Add), New Object() {NewItem})
                End With

                Result = NewItem
            End If
            ' Lets the UI repaint after each node during a long walk.
            Application.DoEvents()
            Return Result
        Catch ex As Exception
            ' Any failure returns Nothing instead of a node.
            Return Nothing
        End Try
    End Function
End Class
