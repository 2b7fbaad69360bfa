<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.miSettings = New System.Windows.Forms.MenuItem
        Me.miDatabase = New System.Windows.Forms.MenuItem
        Me.miPlaceSearchPath = New System.Windows.Forms.MenuItem
        Me.miFNCopy = New System.Windows.Forms.MenuItem
        Me.miCache = New System.Windows.Forms.MenuItem
        Me.miUserNotes = New System.Windows.Forms.MenuItem
        Me.miCorrectedCoordinates = New System.Windows.Forms.MenuItem
        Me.tbDatabase = New System.Windows.Forms.TextBox
        Me.lbCenter = New System.Windows.Forms.Label
        Me.dgCaches = New Controls.DataGridEx
        Me.NavBar1 = New Controls.NavBar
        CType(Me.dgCaches, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.miSettings)
        Me.mainMenu1.MenuItems.Add(Me.miCache)
        Me.miSettings.Text = "Settings"
        Me.miSettings.MenuItems.Add(Me.miDatabase)
        Me.miSettings.MenuItems.Add(Me.miPlaceSearchPath)
        Me.miSettings.MenuItems.Add(Me.miFNCopy)
        Me.miDatabase.Text = "Cache database..."
        Me.miPlaceSearchPath.Text = "Place folder..."
        Me.miFNCopy.Text = "Field notes copy folder..."
        Me.miCache.Text = "Cache"
        Me.miCache.MenuItems.Add(Me.miUserNotes)
        Me.miCache.MenuItems.Add(Me.miCorrectedCoordinates)
        Me.miUserNotes.Text = "User notes"
        Me.miCorrectedCoordinates.Text = "Corrected coordinates"
        '
        'tbDatabase
        '
        Me.tbDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDatabase.Location = New System.Drawing.Point(0, 0)
        Me.tbDatabase.Name = "tbDatabase"
        Me.tbDatabase.ReadOnly = True
        Me.tbDatabase.Size = New System.Drawing.Size(240, 21)
        '
        'lbCenter
        '
        Me.lbCenter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbCenter.Location = New System.Drawing.Point(0, 22)
        Me.lbCenter.Name = "lbCenter"
        Me.lbCenter.Text = "Centre: not set"
        Me.lbCenter.Size = New System.Drawing.Size(240, 18)
        '
        'dgCaches
        '
        Me.dgCaches.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgCaches.Location = New System.Drawing.Point(0, 40)
        Me.dgCaches.Name = "dgCaches"
        Me.dgCaches.ReadOnly = True
        Me.dgCaches.Size = New System.Drawing.Size(240, 206)
        '
        'NavBar1
        '
        Me.NavBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NavBar1.Location = New System.Drawing.Point(0, 246)
        Me.NavBar1.Name = "NavBar1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.NavBar1)
        Me.Controls.Add(Me.dgCaches)
        Me.Controls.Add(Me.lbCenter)
        Me.Controls.Add(Me.tbDatabase)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmMain"
        Me.Text = "GC Tools"
        CType(Me.dgCaches, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents miSettings As System.Windows.Forms.MenuItem
    Friend WithEvents miDatabase As System.Windows.Forms.MenuItem
    Friend WithEvents miPlaceSearchPath As System.Windows.Forms.MenuItem
    Friend WithEvents miFNCopy As System.Windows.Forms.MenuItem
    Friend WithEvents miCache As System.Windows.Forms.MenuItem
    Friend WithEvents miUserNotes As System.Windows.Forms.MenuItem
    Friend WithEvents miCorrectedCoordinates As System.Windows.Forms.MenuItem
    Friend WithEvents tbDatabase As System.Windows.Forms.TextBox
    Friend WithEvents lbCenter As System.Windows.Forms.Label
    Friend WithEvents dgCaches As Controls.DataGridEx
    Friend WithEvents NavBar1 As Controls.NavBar

End Class
