<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFieldNotes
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFieldNotes))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.miClose = New System.Windows.Forms.MenuItem
        Me.miOptions = New System.Windows.Forms.MenuItem
        Me.miDeleteAll = New System.Windows.Forms.MenuItem
        Me.miCreateFNForDate = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.miStatistics = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.miSetCacheCount = New System.Windows.Forms.MenuItem
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.HintergrundPanel1 = New System.Windows.Forms.Panel
        Me.HauptPanel1 = New System.Windows.Forms.Panel
        Me.dgFieldNotes = New Controls.DataGridEx
        Me.EingabePanel1 = New System.Windows.Forms.Panel
        Me.btDelete = New Controls.ButtonEx
        Me.btNew = New Controls.ButtonEx
        Me.lbLog = New System.Windows.Forms.Label
        Me.lbLogType = New System.Windows.Forms.Label
        Me.lbGCCode = New System.Windows.Forms.Label
        Me.btSave = New Controls.ButtonEx
        Me.tbLog = New System.Windows.Forms.TextBox
        Me.cmCutCopyPaste = New System.Windows.Forms.ContextMenu
        Me.miCut = New System.Windows.Forms.MenuItem
        Me.miCopy = New System.Windows.Forms.MenuItem
        Me.miPaste = New System.Windows.Forms.MenuItem
        Me.miSelectAll = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.miInsertDateAndTime = New System.Windows.Forms.MenuItem
        Me.miInsertCacheCount = New System.Windows.Forms.MenuItem
        Me.miCacheCountAndDate = New System.Windows.Forms.MenuItem
        Me.cboLogType = New System.Windows.Forms.ComboBox
        Me.tbGCCode = New System.Windows.Forms.TextBox
        Me.HintergrundPanel1.SuspendLayout()
        Me.HauptPanel1.SuspendLayout()
        CType(Me.dgFieldNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EingabePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.miClose)
        Me.mainMenu1.MenuItems.Add(Me.miOptions)
        resources.ApplyResources(Me.miClose, "miClose")
        resources.ApplyResources(Me.miOptions, "miOptions")
        Me.miOptions.MenuItems.Add(Me.miDeleteAll)
        Me.miOptions.MenuItems.Add(Me.miCreateFNForDate)
        Me.miOptions.MenuItems.Add(Me.MenuItem3)
        Me.miOptions.MenuItems.Add(Me.miStatistics)
        Me.miOptions.MenuItems.Add(Me.MenuItem2)
        Me.miOptions.MenuItems.Add(Me.miSetCacheCount)
        resources.ApplyResources(Me.miDeleteAll, "miDeleteAll")
        resources.ApplyResources(Me.miCreateFNForDate, "miCreateFNForDate")
        resources.ApplyResources(Me.MenuItem3, "MenuItem3")
        resources.ApplyResources(Me.miStatistics, "miStatistics")
        resources.ApplyResources(Me.MenuItem2, "MenuItem2")
        resources.ApplyResources(Me.miSetCacheCount, "miSetCacheCount")
        '
        'HintergrundPanel1
        '
        resources.ApplyResources(Me.HintergrundPanel1, "HintergrundPanel1")
        Me.HintergrundPanel1.BackColor = System.Drawing.Color.Gray
        Me.HintergrundPanel1.Controls.Add(Me.HauptPanel1)
        Me.HintergrundPanel1.Controls.Add(Me.EingabePanel1)
        Me.HintergrundPanel1.Name = "HintergrundPanel1"
        '
        'HauptPanel1
        '
        resources.ApplyResources(Me.HauptPanel1, "HauptPanel1")
        Me.HauptPanel1.BackColor = System.Drawing.Color.Gray
        Me.HauptPanel1.Controls.Add(Me.dgFieldNotes)
        Me.HauptPanel1.Name = "HauptPanel1"
        '
        'dgFieldNotes
        '
        resources.ApplyResources(Me.dgFieldNotes, "dgFieldNotes")
        Me.dgFieldNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgFieldNotes.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgFieldNotes.GridLineColor = System.Drawing.Color.White
        Me.dgFieldNotes.HeaderBackColor = System.Drawing.Color.Black
        Me.dgFieldNotes.HeaderForeColor = System.Drawing.Color.White
        Me.dgFieldNotes.Name = "dgFieldNotes"
        Me.dgFieldNotes.SelectionBackColor = System.Drawing.Color.Gray
        Me.dgFieldNotes.SelectionForeColor = System.Drawing.Color.White
        '
        'EingabePanel1
        '
        resources.ApplyResources(Me.EingabePanel1, "EingabePanel1")
        Me.EingabePanel1.BackColor = System.Drawing.Color.Gray
        Me.EingabePanel1.Controls.Add(Me.btDelete)
        Me.EingabePanel1.Controls.Add(Me.btNew)
        Me.EingabePanel1.Controls.Add(Me.lbLog)
        Me.EingabePanel1.Controls.Add(Me.lbLogType)
        Me.EingabePanel1.Controls.Add(Me.lbGCCode)
        Me.EingabePanel1.Controls.Add(Me.btSave)
        Me.EingabePanel1.Controls.Add(Me.tbLog)
        Me.EingabePanel1.Controls.Add(Me.cboLogType)
        Me.EingabePanel1.Controls.Add(Me.tbGCCode)
        Me.EingabePanel1.Name = "EingabePanel1"
        '
        'btDelete
        '
        resources.ApplyResources(Me.btDelete, "btDelete")
        Me.btDelete.Name = "btDelete"
        '
        'btNew
        '
        resources.ApplyResources(Me.btNew, "btNew")
        Me.btNew.Name = "btNew"
        '
        'lbLog
        '
        resources.ApplyResources(Me.lbLog, "lbLog")
        Me.lbLog.ForeColor = System.Drawing.Color.White
        Me.lbLog.Name = "lbLog"
        '
        'lbLogType
        '
        resources.ApplyResources(Me.lbLogType, "lbLogType")
        Me.lbLogType.ForeColor = System.Drawing.Color.White
        Me.lbLogType.Name = "lbLogType"
        '
        'lbGCCode
        '
        resources.ApplyResources(Me.lbGCCode, "lbGCCode")
        Me.lbGCCode.ForeColor = System.Drawing.Color.White
        Me.lbGCCode.Name = "lbGCCode"
        '
        'btSave
        '
        resources.ApplyResources(Me.btSave, "btSave")
        Me.btSave.Name = "btSave"
        '
        'tbLog
        '
        resources.ApplyResources(Me.tbLog, "tbLog")
        Me.tbLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbLog.ContextMenu = Me.cmCutCopyPaste
        Me.tbLog.Name = "tbLog"
        '
        'cmCutCopyPaste
        '
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCut)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCopy)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miPaste)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miSelectAll)
        Me.cmCutCopyPaste.MenuItems.Add(Me.MenuItem1)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miInsertDateAndTime)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miInsertCacheCount)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCacheCountAndDate)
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
        'MenuItem1
        '
        resources.ApplyResources(Me.MenuItem1, "MenuItem1")
        '
        'miInsertDateAndTime
        '
        resources.ApplyResources(Me.miInsertDateAndTime, "miInsertDateAndTime")
        '
        'miInsertCacheCount
        '
        resources.ApplyResources(Me.miInsertCacheCount, "miInsertCacheCount")
        '
        'miCacheCountAndDate
        '
        resources.ApplyResources(Me.miCacheCountAndDate, "miCacheCountAndDate")
        '
        'cboLogType
        '
        resources.ApplyResources(Me.cboLogType, "cboLogType")
        Me.cboLogType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cboLogType.Items.Add(resources.GetString("cboLogType.Items"))
        Me.cboLogType.Items.Add(resources.GetString("cboLogType.Items1"))
        Me.cboLogType.Items.Add(resources.GetString("cboLogType.Items2"))
        Me.cboLogType.Items.Add(resources.GetString("cboLogType.Items3"))
        Me.cboLogType.Items.Add(resources.GetString("cboLogType.Items4"))
        Me.cboLogType.Items.Add(resources.GetString("cboLogType.Items5"))
        Me.cboLogType.Name = "cboLogType"
        '
        'tbGCCode
        '
        resources.ApplyResources(Me.tbGCCode, "tbGCCode")
        Me.tbGCCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbGCCode.ContextMenu = Me.cmCutCopyPaste
        Me.tbGCCode.Name = "tbGCCode"
        '
        'frmFieldNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.HintergrundPanel1)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmFieldNotes"
        Me.HintergrundPanel1.ResumeLayout(False)
        Me.HauptPanel1.ResumeLayout(False)
        CType(Me.dgFieldNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EingabePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents miOptions As System.Windows.Forms.MenuItem
    Friend WithEvents HintergrundPanel1 As System.Windows.Forms.Panel
    Friend WithEvents cmCutCopyPaste As System.Windows.Forms.ContextMenu
    Friend WithEvents miCut As System.Windows.Forms.MenuItem
    Friend WithEvents miCopy As System.Windows.Forms.MenuItem
    Friend WithEvents miPaste As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents miClose As System.Windows.Forms.MenuItem
    Friend WithEvents miDeleteAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents miStatistics As System.Windows.Forms.MenuItem
    Friend WithEvents HauptPanel1 As System.Windows.Forms.Panel
    Friend WithEvents dgFieldNotes As Controls.DataGridEx
    Friend WithEvents EingabePanel1 As System.Windows.Forms.Panel
    Friend WithEvents btDelete As Controls.ButtonEx
    Friend WithEvents btNew As Controls.ButtonEx
    Friend WithEvents lbLog As System.Windows.Forms.Label
    Friend WithEvents lbLogType As System.Windows.Forms.Label
    Friend WithEvents lbGCCode As System.Windows.Forms.Label
    Friend WithEvents btSave As Controls.ButtonEx
    Friend WithEvents tbLog As System.Windows.Forms.TextBox
    Friend WithEvents cboLogType As System.Windows.Forms.ComboBox
    Friend WithEvents tbGCCode As System.Windows.Forms.TextBox
    Friend WithEvents miCreateFNForDate As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents miInsertDateAndTime As System.Windows.Forms.MenuItem
    Friend WithEvents miInsertCacheCount As System.Windows.Forms.MenuItem
    Friend WithEvents miCacheCountAndDate As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents miSetCacheCount As System.Windows.Forms.MenuItem

End Class
