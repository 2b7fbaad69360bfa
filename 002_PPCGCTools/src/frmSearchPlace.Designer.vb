<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchPlace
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchPlace))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.miSelect = New System.Windows.Forms.MenuItem
        Me.miCancel = New System.Windows.Forms.MenuItem
        Me.tbSearchPlace = New System.Windows.Forms.TextBox
        Me.pnlBackground = New System.Windows.Forms.Panel
        Me.pnlDatagrid = New System.Windows.Forms.Panel
        Me.dgSearchPlace = New Controls.DataGridEx
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.lbInfo = New System.Windows.Forms.Label
        Me.btSearchPlace = New Controls.ButtonEx
        Me.pnlBackground.SuspendLayout()
        Me.pnlDatagrid.SuspendLayout()
        CType(Me.dgSearchPlace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.miSelect)
        Me.mainMenu1.MenuItems.Add(Me.miCancel)
        '
        'miSelect
        '
        resources.ApplyResources(Me.miSelect, "miSelect")
        '
        'miCancel
        '
        resources.ApplyResources(Me.miCancel, "miCancel")
        '
        'tbSearchPlace
        '
        Me.tbSearchPlace.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.tbSearchPlace, "tbSearchPlace")
        Me.tbSearchPlace.Name = "tbSearchPlace"
        '
        'pnlBackground
        '
        Me.pnlBackground.Controls.Add(Me.pnlDatagrid)
        Me.pnlBackground.Controls.Add(Me.pnlSearch)
        resources.ApplyResources(Me.pnlBackground, "pnlBackground")
        Me.pnlBackground.Name = "pnlBackground"
        '
        'pnlDatagrid
        '
        Me.pnlDatagrid.Controls.Add(Me.dgSearchPlace)
        resources.ApplyResources(Me.pnlDatagrid, "pnlDatagrid")
        Me.pnlDatagrid.Name = "pnlDatagrid"
        '
        'dgSearchPlace
        '
        Me.dgSearchPlace.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgSearchPlace.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.dgSearchPlace, "dgSearchPlace")
        Me.dgSearchPlace.GridLineColor = System.Drawing.Color.White
        Me.dgSearchPlace.HeaderBackColor = System.Drawing.Color.Black
        Me.dgSearchPlace.HeaderForeColor = System.Drawing.Color.White
        Me.dgSearchPlace.Name = "dgSearchPlace"
        Me.dgSearchPlace.RowHeadersVisible = False
        Me.dgSearchPlace.SelectionBackColor = System.Drawing.Color.Gray
        Me.dgSearchPlace.SelectionForeColor = System.Drawing.Color.White
        '
        'pnlSearch
        '
        Me.pnlSearch.BackColor = System.Drawing.Color.Gray
        Me.pnlSearch.Controls.Add(Me.lbInfo)
        Me.pnlSearch.Controls.Add(Me.tbSearchPlace)
        Me.pnlSearch.Controls.Add(Me.btSearchPlace)
        resources.ApplyResources(Me.pnlSearch, "pnlSearch")
        Me.pnlSearch.Name = "pnlSearch"
        '
        'lbInfo
        '
        resources.ApplyResources(Me.lbInfo, "lbInfo")
        Me.lbInfo.ForeColor = System.Drawing.Color.White
        Me.lbInfo.Name = "lbInfo"
        '
        'btSearchPlace
        '
        resources.ApplyResources(Me.btSearchPlace, "btSearchPlace")
        Me.btSearchPlace.Name = "btSearchPlace"
        '
        'frmSearchPlace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.pnlBackground)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmSearchPlace"
        Me.pnlBackground.ResumeLayout(False)
        Me.pnlDatagrid.ResumeLayout(False)
        CType(Me.dgSearchPlace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearch.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbSearchPlace As System.Windows.Forms.TextBox
    Friend WithEvents btSearchPlace As Controls.ButtonEx
    Friend WithEvents pnlBackground As System.Windows.Forms.Panel
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lbInfo As System.Windows.Forms.Label
    Friend WithEvents miSelect As System.Windows.Forms.MenuItem
    Friend WithEvents miCancel As System.Windows.Forms.MenuItem
    Friend WithEvents pnlDatagrid As System.Windows.Forms.Panel
    Friend WithEvents dgSearchPlace As Controls.DataGridEx
End Class
