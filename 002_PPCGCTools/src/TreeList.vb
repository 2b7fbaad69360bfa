' Implements a folder and file picker for the device. LoadTree rebuilds ListView1 from
' targetDirectory: Dirx collects the subfolders into startfolder/maxx, and readFiles appends the
' files that match the TextBox1 pattern. Clicking a folder row changes lastdir and reloads the
' list, while clicking a file row copies its name into TextBox2. Button1 joins lastdir and that
' name, writes the result to texX and hides the form. The Power flag blocks selection handling
' while the list is being rebuilt.
Imports System.Data.SQLite
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.WindowsCE.Forms


Public Class TreeList
    Inherits System.Windows.Forms.Form

#Region " Windows-Formular-Designer-generierter Code "


    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows-Formular-Designer erforderlich.
        InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' Folder paths without their first character, filled from index 1 up to maxx; index 0 is never
    ''' used.
    ''' </summary>
    Public startfolder() As Object
    Public maxx As Object
    ''' <summary>
    ''' Geraet is the label of the root row, and targetDirectory is the folder that the next
    ''' LoadTree shows.
    ''' </summary>
    Public Geraet, targetDirectory As Object

    Public fullX As Object
    Public fullY(10) As Object


    Public rootNode As New ListViewItem
    ''' <summary>
    ''' The folder currently listed, which navigation and Button1 build their paths from.
    ''' </summary>
    Public lastdir As String

#Region "Initialisierungen"
    Private Sub TreeList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ListView1.Height = Me.Height - ListView1.Top + 1

        initLanguage()
        ' The form is shown and painted before the list is filled, so it appears while the folders
        ' are still being read.
        Me.Show()
        Me.Refresh()

        ComboBox1.Items.Add("*.*")
        ComboBox1.Items.Add("*.txt")
        ComboBox1.Items.Add("*.bmp")
        ComboBox1.Items.Add("*.cdb")
        ComboBox1.Text = "*.*"
        Dim X As Object
        If Sprache = 0 Then
            X = "Mein "
        Else
            X = "My "
        End If
        ' The root label is "Mein " or "My " followed by the device name from the registry value
        ' \Ident\Name.
        Geraet = X & Trim(GetRegKeyX(HKEY_LOCAL_MACHINE, "\Ident", "Name"))
        targetDirectory = "\"

        LoadTree()
    End Sub
    Sub initLanguage()
        'Spracheinleseversuch 
        readSprache()
        If Sprache = 0 Then
            'Nur ändern, wenn Sprache = Deutsch
            'Form initialisieren, Texte setzen.
            Button2.Text = "Abbr."
            Label1.Text = "Dateiname:"

            ListView1.Columns(0).Text = "Ordner/Datei"
            ListView1.Columns(1).Text = "Größe"
            ListView1.Columns(2).Text = "Datum"

        End If
    End Sub
#End Region
#Region "Sub LoadTree erstellt Pfad Treeview beendet Mauszeiger auf undefiniert und speichern "
    Public Sub LoadTree()
        ' Errors are skipped, so mouse(0) and Power = True still run even if listing fails
        ' partway.
        On Error Resume Next
        mouse(11)
        Power = False

        ListView1.Items.Clear()

        lastdir = targetDirectory
        Dirx(lastdir)
        ListView1.Columns(0).Text = verz11(lastdir)

        Dim i, imageidx, imageidx1 As Object

        ' Row 0 is always either ".." or the device label, both with image 4, which the selection
        ' handler tells apart by text.
        If lastdir <> "\" Then
            Dim rootNode1 As New ListViewItem
            rootNode1.Text = ".."
            rootNode1.ImageIndex = 4
            ListView1.Items.Add(rootNode1)
        Else
            Dim rootNode2 As New ListViewItem
            rootNode2.Text = Geraet
            rootNode2.ImageIndex = 4
            ListView1.Items.Add(rootNode2)
        End If
        For i = 1 To maxx
            ' The folder image is 2 when DriveExist accepts the path and 0 otherwise.
            If DriveExist(startfolder(i)) Then
                imageidx = 2
                imageidx1 = 3
            Else
                imageidx = 0
                imageidx1 = 1
            End If

            Dim subitem As New ListViewItem
            If lastdir = "\" Then
                subitem.Text = startfolder(i)
            Else
                subitem.Text = verz11(startfolder(i))
            End If
            subitem.ImageIndex = imageidx
            ListView1.Items.Add(subitem)

        Next
        readFiles(lastdir)
        mouse(0)
        Power = True
    End Sub
#End Region
#Region "Dirx füllt comboliste für Änderung des Pfades"

    Sub Dirx(ByVal pathx As String)
        Dim directories() As String
        Dim cnt As Integer
        ' A trailing backslash is removed except on the root, so "\Temp\" becomes "\Temp".
        If pathx <> "\" AndAlso Mid(pathx, Len(pathx), 1) = "\" Then
            pathx = Mid(pathx, 1, Len(pathx) - 1)
        End If
        Dim exist As Boolean = System.IO.Directory.Exists(pathx)

        ' If the folder is missing, the sub returns and leaves startfolder and maxx as they were.
        If exist = False Then Exit Sub

        directories = Directory.GetDirectories(pathx, "*.*")

        cnt = 0
        For Each direct As String In directories
            cnt = cnt + 1
            ReDim Preserve startfolder(cnt)
            ' Mid from position 2 drops the leading backslash, so "\Windows" is stored as
            ' "Windows".
            startfolder(cnt) = Mid(DevicePath(direct), 2, 255)
        Next direct

        maxx = cnt

    End Sub
#End Region
    ''' <summary>
    ''' The host's separators as the device writes them: "\tmp/probe" and "\/etc" become
    ''' "\tmp\probe" and "\etc".
    ''' </summary>
    Private Function DevicePath(ByVal hostPath As String) As String
        Return Replace(Replace(hostPath, "/", "\"), "\\", "\")
    End Function

#Region "Treeview-Klick leitet auf neues Treeview um"
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' Strips the device label and its separator from the node path. With a four-character
        ' Geraet, "abcd\Temp" is read from position 6 and gives "\Temp".
        targetDirectory = "\" + Trim(Mid(e.Node.FullPath, Len(Geraet) + 2, 255))
        readFiles(targetDirectory)
    End Sub
#End Region
#Region " Read Files Reads Directory and fills Treeview "
    Sub readFiles(ByVal target As String)
        Dim files() As String
        Dim Zaehler As Integer
        Dim a As Object
        Dim xx As Boolean = Directory.Exists(target)

        ' A folder that no longer exists falls back to the root, and targetDirectory is reset to
        ' match.
        If xx = False Then
            target = "\"
            targetDirectory = "\"
        End If
        Me.Refresh()

        mouse(11)

        ' TextBox1 holds the wildcard pattern, for example "*.txt" chosen in ComboBox1.
        files = Directory.GetFiles(target, TextBox1.Text)


        Zaehler = 0

        For Each a In files
            a = DevicePath(a)

            Zaehler = Zaehler + 1
            Dim subitem1 As New ListViewItem
            ListView1.Items.Add(subitem1)
            ' Images 5 and above mark files: 5 is used when datei3 gives "cdb" in any case, and 6
            ' for every other file. The selection handler relies on the 5 threshold.
            If LCase(datei3(a)) = "cdb" Then
                subitem1.ImageIndex = 5
            Else
                subitem1.ImageIndex = 6
            End If
            subitem1.Text = datei12(a)

            ' Only the first 50 files get size and date columns, which limits the per-file lookups
            ' in large folders.
            If Zaehler <= 50 Then
                subitem1.SubItems.Add(fileLen(a))
                subitem1.SubItems.Add(FormatDateTime(File.GetLastWriteTime(a), DateFormat.ShortDate))
            End If

        Next

        mouse(0)
    End Sub
#End Region
#Region "Form verlassen Button2 (Close Form)"

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        InputPanel1.Enabled = False
        Me.Hide()
    End Sub
#End Region
#Region "Combobox1 Neuanzeige nach Auswahl change other File type Button"

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox1.Text = ComboBox1.Text

    End Sub
#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ziel As Object
        On Error Resume Next
        InputPanel1.Enabled = False

        ' If disabling the input panel raised an error, the click is ignored.
        If Err.Number Then Exit Sub

        ' Builds the chosen path from the current folder through dropVerz, followed by the typed
        ' or clicked file name.
        ziel = dropVerz(lastdir) & TextBox2.Text

        texX.Text = ziel
        Me.Hide()

    End Sub

    Public olddir As String

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        If Power = False Then
            Exit Sub
        End If

        Dim i As Integer, a As String
        ' When the selection is cleared, SelectedIndices(0) fails; the error is skipped and caught
        ' by the Err check below.
        i = ListView1.SelectedIndices(0)
        a = ListView1.Items(i).Text

        If Err.Number Then Exit Sub
        ' The device label row at the root does nothing when clicked.
        If a = Geraet Then Exit Sub
        If ListView1.Items(i).ImageIndex >= 5 Then
            TextBox2.Text = a
            Exit Sub
        End If
        Power = False
        mouse(11)
        ' ".." moves up one level through verz10. Any other folder name is appended to the current
        ' folder.
        If a = ".." Then
            olddir = dropVerz(verz10(lastdir))
            lastdir = olddir
        Else
            olddir = dropVerz(lastdir)
            lastdir = dropVerz(lastdir) & a
        End If
        targetDirectory = lastdir
        LoadTree()
        Power = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        targetDirectory = "\"
        LoadTree()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Any change of the filter, including one made from ComboBox1, rebuilds the whole list.
        LoadTree()
    End Sub
    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        ' The list is shortened by 80 pixels while the soft keyboard is shown, so the keyboard
        ' does not cover its lower rows.
        If (InputPanel1.Enabled) Then
            ' keyboard has popped
            ListView1.Height = Me.Height - ListView1.Top + 1 - 80

        Else
            ' keyboard has hidden
            ListView1.Height = Me.Height - ListView1.Top + 1
        End If
    End Sub
    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        ' Show the soft keyboard
        InputPanel1.Enabled = True
    End Sub

End Class
