<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorrectedCoordinates
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCorrectedCoordinates))
        Me.panel1 = New System.Windows.Forms.Panel
        Me.lbLonOriginal = New System.Windows.Forms.Label
        Me.lbLatOriginal = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btEW = New Controls.ButtonNSEW
        Me.btNS = New Controls.ButtonNSEW
        Me.btSIP = New Controls.ButtonEx
        Me.btCancel = New Controls.ButtonEx
        Me.btOK = New Controls.ButtonEx
        Me.tbMinDecEW = New Controls.MaskedBox
        Me.tbMinDecNS = New Controls.MaskedBox
        Me.Caption = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Gray
        Me.panel1.Controls.Add(Me.lbLonOriginal)
        Me.panel1.Controls.Add(Me.lbLatOriginal)
        Me.panel1.Controls.Add(Me.Label1)
        Me.panel1.Controls.Add(Me.btEW)
        Me.panel1.Controls.Add(Me.btNS)
        Me.panel1.Controls.Add(Me.btSIP)
        Me.panel1.Controls.Add(Me.btCancel)
        Me.panel1.Controls.Add(Me.btOK)
        Me.panel1.Controls.Add(Me.tbMinDecEW)
        Me.panel1.Controls.Add(Me.tbMinDecNS)
        resources.ApplyResources(Me.panel1, "panel1")
        Me.panel1.Name = "panel1"
        '
        'lbLonOriginal
        '
        Me.lbLonOriginal.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lbLonOriginal, "lbLonOriginal")
        Me.lbLonOriginal.Name = "lbLonOriginal"
        '
        'lbLatOriginal
        '
        Me.lbLatOriginal.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lbLatOriginal, "lbLatOriginal")
        Me.lbLatOriginal.Name = "lbLatOriginal"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'btEW
        '
        resources.ApplyResources(Me.btEW, "btEW")
        Me.btEW.Name = "btEW"
        '
        'btNS
        '
        resources.ApplyResources(Me.btNS, "btNS")
        Me.btNS.Name = "btNS"
        '
        'btSIP
        '
        resources.ApplyResources(Me.btSIP, "btSIP")
        Me.btSIP.Name = "btSIP"
        '
        'btCancel
        '
        resources.ApplyResources(Me.btCancel, "btCancel")
        Me.btCancel.Name = "btCancel"
        '
        'btOK
        '
        resources.ApplyResources(Me.btOK, "btOK")
        Me.btOK.Name = "btOK"
        '
        'tbMinDecEW
        '
        Me.tbMinDecEW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.tbMinDecEW, "tbMinDecEW")
        Me.tbMinDecEW.Mask = "###° ##.###'"
        Me.tbMinDecEW.Name = "tbMinDecEW"
        '
        'tbMinDecNS
        '
        Me.tbMinDecNS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.tbMinDecNS, "tbMinDecNS")
        Me.tbMinDecNS.Mask = "##° ##.###'"
        Me.tbMinDecNS.Name = "tbMinDecNS"
        '
        'Caption
        '
        Me.Caption.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Caption, "Caption")
        Me.Caption.ForeColor = System.Drawing.Color.White
        Me.Caption.Name = "Caption"
        '
        'frmCorrectedCoordinates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Caption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCorrectedCoordinates"
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbMinDecEW As Controls.MaskedBox
    Friend WithEvents tbMinDecNS As Controls.MaskedBox
    Private Caption As System.Windows.Forms.Label
    Private panel1 As System.Windows.Forms.Panel
    Friend WithEvents btCancel As Controls.ButtonEx
    Friend WithEvents btOK As Controls.ButtonEx
    Private WithEvents btSIP As Controls.ButtonEx
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents btEW As Controls.ButtonNSEW
    Friend WithEvents btNS As Controls.ButtonNSEW
    Friend WithEvents lbLonOriginal As System.Windows.Forms.Label
    Friend WithEvents lbLatOriginal As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
