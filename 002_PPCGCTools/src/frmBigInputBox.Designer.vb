<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBigInputBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBigInputBox))
        Me.panel1 = New System.Windows.Forms.Panel
        Me.btSIP = New Controls.ButtonEx
        Me.lbInfo = New System.Windows.Forms.Label
        Me.tbBigInputBox = New System.Windows.Forms.TextBox
        Me.cmCutCopyPaste = New System.Windows.Forms.ContextMenu
        Me.miCut = New System.Windows.Forms.MenuItem
        Me.miCopy = New System.Windows.Forms.MenuItem
        Me.miPaste = New System.Windows.Forms.MenuItem
        Me.miSelectAll = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.miCopyWithInterchanged = New System.Windows.Forms.MenuItem
        Me.miPasteWithInterchanged = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.miCopyWithRemoved = New System.Windows.Forms.MenuItem
        Me.miPasteWithRemoved = New System.Windows.Forms.MenuItem
        Me.button1 = New Controls.ButtonEx
        Me.Caption = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Gray
        Me.panel1.Controls.Add(Me.btSIP)
        Me.panel1.Controls.Add(Me.lbInfo)
        Me.panel1.Controls.Add(Me.tbBigInputBox)
        Me.panel1.Controls.Add(Me.button1)
        resources.ApplyResources(Me.panel1, "panel1")
        Me.panel1.Name = "panel1"
        '
        'btSIP
        '
        resources.ApplyResources(Me.btSIP, "btSIP")
        Me.btSIP.Name = "btSIP"
        '
        'lbInfo
        '
        resources.ApplyResources(Me.lbInfo, "lbInfo")
        Me.lbInfo.ForeColor = System.Drawing.Color.White
        Me.lbInfo.Name = "lbInfo"
        '
        'tbBigInputBox
        '
        Me.tbBigInputBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbBigInputBox.ContextMenu = Me.cmCutCopyPaste
        resources.ApplyResources(Me.tbBigInputBox, "tbBigInputBox")
        Me.tbBigInputBox.Name = "tbBigInputBox"
        '
        'cmCutCopyPaste
        '
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCut)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCopy)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miPaste)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miSelectAll)
        Me.cmCutCopyPaste.MenuItems.Add(Me.MenuItem6)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCopyWithInterchanged)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miPasteWithInterchanged)
        Me.cmCutCopyPaste.MenuItems.Add(Me.MenuItem7)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miCopyWithRemoved)
        Me.cmCutCopyPaste.MenuItems.Add(Me.miPasteWithRemoved)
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
        'MenuItem6
        '
        resources.ApplyResources(Me.MenuItem6, "MenuItem6")
        '
        'miCopyWithInterchanged
        '
        resources.ApplyResources(Me.miCopyWithInterchanged, "miCopyWithInterchanged")
        '
        'miPasteWithInterchanged
        '
        resources.ApplyResources(Me.miPasteWithInterchanged, "miPasteWithInterchanged")
        '
        'MenuItem7
        '
        resources.ApplyResources(Me.MenuItem7, "MenuItem7")
        '
        'miCopyWithRemoved
        '
        resources.ApplyResources(Me.miCopyWithRemoved, "miCopyWithRemoved")
        '
        'miPasteWithRemoved
        '
        resources.ApplyResources(Me.miPasteWithRemoved, "miPasteWithRemoved")
        '
        'button1
        '
        resources.ApplyResources(Me.button1, "button1")
        Me.button1.Name = "button1"
        '
        'Caption
        '
        Me.Caption.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Caption, "Caption")
        Me.Caption.ForeColor = System.Drawing.Color.White
        Me.Caption.Name = "Caption"
        '
        'frmBigInputBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Caption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBigInputBox"
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents button1 As Controls.ButtonEx
    Private Caption As System.Windows.Forms.Label
    Friend WithEvents tbBigInputBox As System.Windows.Forms.TextBox
    Friend WithEvents cmCutCopyPaste As System.Windows.Forms.ContextMenu
    Friend WithEvents miCut As System.Windows.Forms.MenuItem
    Friend WithEvents miCopy As System.Windows.Forms.MenuItem
    Friend WithEvents miPaste As System.Windows.Forms.MenuItem
    Friend WithEvents miSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents miCopyWithInterchanged As System.Windows.Forms.MenuItem
    Friend WithEvents miPasteWithInterchanged As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents miCopyWithRemoved As System.Windows.Forms.MenuItem
    Friend WithEvents miPasteWithRemoved As System.Windows.Forms.MenuItem
    Friend WithEvents lbInfo As System.Windows.Forms.Label
    Private WithEvents btSIP As Controls.ButtonEx
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Private panel1 As System.Windows.Forms.Panel
End Class
