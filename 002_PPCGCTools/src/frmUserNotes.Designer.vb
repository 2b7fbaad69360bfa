<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserNotes
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserNotes))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.miOK = New System.Windows.Forms.MenuItem()
        Me.miCancel = New System.Windows.Forms.MenuItem()
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel()
        Me.cmCutCopyPaste = New System.Windows.Forms.ContextMenu()
        Me.miCut = New System.Windows.Forms.MenuItem()
        Me.miCopy = New System.Windows.Forms.MenuItem()
        Me.miPaste = New System.Windows.Forms.MenuItem()
        Me.miSelectAll = New System.Windows.Forms.MenuItem()
        Me.Hintergrundpanel1 = New System.Windows.Forms.Panel()
        Me.HauptPanel1 = New System.Windows.Forms.Panel()
        Me.tcUserNotes = New System.Windows.Forms.TabControl()
        Me.tpUserNotes = New System.Windows.Forms.TabPage()
        Me.tbUserNotes = New System.Windows.Forms.TextBox()
        Me.tpLogSection = New System.Windows.Forms.TabPage()
        Me.tbLogSection = New System.Windows.Forms.TextBox()
        Me.EingabePanel1 = New System.Windows.Forms.Panel()
        Me.btDelete = New Controls.ButtonEx()
        Me.btCopyFromSolver = New Controls.ButtonEx()
        Me.Hintergrundpanel1.SuspendLayout()
        Me.HauptPanel1.SuspendLayout()
        Me.tcUserNotes.SuspendLayout()
        Me.tpUserNotes.SuspendLayout()
        Me.tpLogSection.SuspendLayout()
        Me.EingabePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.miOK)
        Me.mainMenu1.MenuItems.Add(Me.miCancel)
        '
        'miOK
        '
        resources.ApplyResources(Me.miOK, "miOK")
        '
        'miCancel
        '
        resources.ApplyResources(Me.miCancel, "miCancel")
        '
        'cmCutCopyPaste
        '
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCut)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCopy)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miPaste)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miSelectAll)
        '
        'miCut
        '
        resources.ApplyResources(Me.miCut, "miCut")
        '
        'miCopy
        '
        resources.ApplyResources(Me.miCopy, "miCopy")
        '
        'miPaste
        '
        resources.ApplyResources(Me.miPaste, "miPaste")
        '
        'miSelectAll
        '
        resources.ApplyResources(Me.miSelectAll, "miSelectAll")
        '
        'Hintergrundpanel1
        '
        resources.ApplyResources(Me.Hintergrundpanel1, "Hintergrundpanel1")
        Me.Hintergrundpanel1.Controls.Add(Me.HauptPanel1)
        Me.Hintergrundpanel1.Controls.Add(Me.EingabePanel1)
        Me.Hintergrundpanel1.Name = "Hintergrundpanel1"
        '
        'HauptPanel1
        '
        resources.ApplyResources(Me.HauptPanel1, "HauptPanel1")
        Me.HauptPanel1.Controls.Add(Me.tcUserNotes)
        Me.HauptPanel1.Name = "HauptPanel1"
        '
        'tcUserNotes
        '
        resources.ApplyResources(Me.tcUserNotes, "tcUserNotes")
        Me.tcUserNotes.Controls.Add(Me.tpUserNotes)
        Me.tcUserNotes.Controls.Add(Me.tpLogSection)
        Me.tcUserNotes.Name = "tcUserNotes"
        Me.tcUserNotes.SelectedIndex = 0
        '
        'tpUserNotes
        '
        resources.ApplyResources(Me.tpUserNotes, "tpUserNotes")
        Me.tpUserNotes.Controls.Add(Me.tbUserNotes)
        Me.tpUserNotes.Name = "tpUserNotes"
        '
        'tbUserNotes
        '
        resources.ApplyResources(Me.tbUserNotes, "tbUserNotes")
        Me.tbUserNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbUserNotes.ContextMenu = Me.cmCutCopyPaste
        Me.tbUserNotes.Name = "tbUserNotes"
        '
        'tpLogSection
        '
        resources.ApplyResources(Me.tpLogSection, "tpLogSection")
        Me.tpLogSection.Controls.Add(Me.tbLogSection)
        Me.tpLogSection.Name = "tpLogSection"
        '
        'tbLogSection
        '
        resources.ApplyResources(Me.tbLogSection, "tbLogSection")
        Me.tbLogSection.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbLogSection.ContextMenu = Me.cmCutCopyPaste
        Me.tbLogSection.Name = "tbLogSection"
        '
        'EingabePanel1
        '
        resources.ApplyResources(Me.EingabePanel1, "EingabePanel1")
        Me.EingabePanel1.BackColor = System.Drawing.Color.Gray
        Me.EingabePanel1.Controls.Add(Me.btDelete)
        Me.EingabePanel1.Controls.Add(Me.btCopyFromSolver)
        Me.EingabePanel1.Name = "EingabePanel1"
        '
        'btDelete
        '
        resources.ApplyResources(Me.btDelete, "btDelete")
        Me.btDelete.Name = "btDelete"
        '
        'btCopyFromSolver
        '
        resources.ApplyResources(Me.btCopyFromSolver, "btCopyFromSolver")
        Me.btCopyFromSolver.Name = "btCopyFromSolver"
        '
        'frmUserNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Hintergrundpanel1)
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmUserNotes"
        Me.Hintergrundpanel1.ResumeLayout(False)
        Me.HauptPanel1.ResumeLayout(False)
        Me.tcUserNotes.ResumeLayout(False)
        Me.tpUserNotes.ResumeLayout(False)
        Me.tpLogSection.ResumeLayout(False)
        Me.EingabePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents miOK As System.Windows.Forms.MenuItem
    Friend WithEvents miCancel As System.Windows.Forms.MenuItem
    Friend WithEvents cmCutCopyPaste As System.Windows.Forms.ContextMenu
    Friend WithEvents miCut As System.Windows.Forms.MenuItem
    Friend WithEvents miCopy As System.Windows.Forms.MenuItem
    Friend WithEvents miPaste As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents Hintergrundpanel1 As System.Windows.Forms.Panel
    Friend WithEvents EingabePanel1 As System.Windows.Forms.Panel
    Friend WithEvents btCopyFromSolver As Controls.ButtonEx
    Friend WithEvents HauptPanel1 As System.Windows.Forms.Panel
    Friend WithEvents tcUserNotes As System.Windows.Forms.TabControl
    Friend WithEvents tpUserNotes As System.Windows.Forms.TabPage
    Friend WithEvents tbUserNotes As System.Windows.Forms.TextBox
    Friend WithEvents tpLogSection As System.Windows.Forms.TabPage
    Friend WithEvents tbLogSection As System.Windows.Forms.TextBox
    Friend WithEvents btDelete As Controls.ButtonEx
End Class
