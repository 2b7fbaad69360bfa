Imports System.IO

Namespace Controls
''' <summary>
''' The folders as a tree, opened level by level; OK takes the selected folder as SelectedPath.
''' </summary>
Public Class FolderBrowserForm
    Inherits Form

    Friend WithEvents tvFolders As New TreeView
    Friend WithEvents btOK As New Button
    Private WithEvents btCancel As New Button
    ''' <summary>
    ''' Empty until OK or the setter gives a path; Reset puts it back to empty.
    ''' </summary>
    Private m_selectedPath As String = ""

    Public Sub New()
        Me.Text = "Select folder"
        Me.ClientSize = New Size(240, 268)
        btOK.Text = "OK"
        btOK.Bounds = New Rectangle(4, 240, 112, 24)
        btCancel.Text = "Cancel"
        btCancel.Bounds = New Rectangle(124, 240, 112, 24)
        tvFolders.Bounds = New Rectangle(0, 0, 240, 236)
        ' Keeps the chosen folder highlighted while the OK button has the focus.
        tvFolders.HideSelection = False
        Me.Controls.Add(tvFolders)
        Me.Controls.Add(btOK)
        Me.Controls.Add(btCancel)
    End Sub

    Public Property SelectedPath() As String
        Get
            Return m_selectedPath
        End Get
        Set(ByVal Value As String)
            m_selectedPath = Value
        End Set
    End Property

    Public Sub Reset()
        m_selectedPath = ""
    End Sub

    Private Sub FolderBrowserForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Cleared first so that loading the form again does not add a second root.
        tvFolders.Nodes.Clear()
        Dim root As String = Path.GetPathRoot(Environment.CurrentDirectory)
        ' The drive root of the current directory is both the label and the path of the top node.
        Dim rootNode As TreeNode = AddFolderNode(tvFolders.Nodes, root, root)
        ' Expanding raises BeforeExpand, which replaces the placeholder child with the root's real
        ' subfolders.
        rootNode.Expand()
        tvFolders.SelectedNode = rootNode
    End Sub

    ''' <summary>
    ''' A folder's node gets one empty child so that it can be opened; its real subfolders are read
    ''' when it is.
    ''' </summary>
    Private Function AddFolderNode(ByVal nodes As TreeNodeCollection, ByVal name As String, ByVal folder As String) As TreeNode
        Dim node As TreeNode = nodes.Add(name)
        node.Tag = folder
        ' The empty placeholder gives the node an expand mark before its folder has been read.
        node.Nodes.Add("")
        Return node
    End Function

    Private Sub tvFolders_BeforeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles tvFolders.BeforeExpand
        ' Removes the placeholder, and on a later expansion the old children, so the subfolders
        ' are read from disk afresh each time.
        e.Node.Nodes.Clear()
        Try
            Dim folders() As String = Directory.GetDirectories(CStr(e.Node.Tag))
            Array.Sort(folders)
            For Each folder As String In folders
                ' Nodes show only the last part of the path; the full path stays in Tag for OK and
                ' for the next expansion.
                AddFolderNode(e.Node.Nodes, Path.GetFileName(folder), folder)
            Next
        Catch ex As Exception
            ' An unreadable folder shows no subfolders.
        End Try
    End Sub

    Private Sub btOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btOK.Click
        ' With no node selected the previous SelectedPath, such as one set by the caller, is kept.
        If tvFolders.SelectedNode IsNot Nothing Then m_selectedPath = CStr(tvFolders.SelectedNode.Tag)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
End Namespace
