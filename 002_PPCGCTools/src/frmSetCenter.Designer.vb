Partial Class frmSetCenter
    Inherits System.Windows.Forms.Form

    'Freigeben, nachdem die Komponente nicht mehr benötigt wird.
    'Überschreibt den Löschdialog der Form.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ' Windows Form-Designer benötigt
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetCenter))
        Me.panel1 = New System.Windows.Forms.Panel
        Me.cbCenterEW = New Controls.ButtonNSEW
        Me.cbCenterNS = New Controls.ButtonNSEW
        Me.btSIP = New Controls.ButtonEx
        Me.btCancel = New Controls.ButtonEx
        Me.btOK = New Controls.ButtonEx
        Me.cbCountries = New System.Windows.Forms.ComboBox
        Me.rbPlace = New System.Windows.Forms.RadioButton
        Me.tbMinDecEW = New Controls.MaskedBox
        Me.tbMinDecNS = New Controls.MaskedBox
        Me.rbCoordinates = New System.Windows.Forms.RadioButton
        Me.rbSelectedCache = New System.Windows.Forms.RadioButton
        Me.Caption = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Gray
        Me.panel1.Controls.Add(Me.cbCenterEW)
        Me.panel1.Controls.Add(Me.cbCenterNS)
        Me.panel1.Controls.Add(Me.btSIP)
        Me.panel1.Controls.Add(Me.btCancel)
        Me.panel1.Controls.Add(Me.btOK)
        Me.panel1.Controls.Add(Me.cbCountries)
        Me.panel1.Controls.Add(Me.rbPlace)
        Me.panel1.Controls.Add(Me.tbMinDecEW)
        Me.panel1.Controls.Add(Me.tbMinDecNS)
        Me.panel1.Controls.Add(Me.rbCoordinates)
        Me.panel1.Controls.Add(Me.rbSelectedCache)
        resources.ApplyResources(Me.panel1, "panel1")
        Me.panel1.Name = "panel1"
        '
        'cbCenterEW
        '
        resources.ApplyResources(Me.cbCenterEW, "cbCenterEW")
        Me.cbCenterEW.Name = "cbCenterEW"
        '
        'cbCenterNS
        '
        resources.ApplyResources(Me.cbCenterNS, "cbCenterNS")
        Me.cbCenterNS.Name = "cbCenterNS"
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
        'cbCountries
        '
        Me.cbCountries.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        resources.ApplyResources(Me.cbCountries, "cbCountries")
        Me.cbCountries.Name = "cbCountries"
        '
        'rbPlace
        '
        resources.ApplyResources(Me.rbPlace, "rbPlace")
        Me.rbPlace.ForeColor = System.Drawing.Color.White
        Me.rbPlace.Name = "rbPlace"
        '
        'tbMinDecEW
        '
        Me.tbMinDecEW.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        resources.ApplyResources(Me.tbMinDecEW, "tbMinDecEW")
        Me.tbMinDecEW.Mask = "###° ##.###'"
        Me.tbMinDecEW.Name = "tbMinDecEW"
        '
        'tbMinDecNS
        '
        Me.tbMinDecNS.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        resources.ApplyResources(Me.tbMinDecNS, "tbMinDecNS")
        Me.tbMinDecNS.Mask = "##° ##.###'"
        Me.tbMinDecNS.Name = "tbMinDecNS"
        '
        'rbCoordinates
        '
        resources.ApplyResources(Me.rbCoordinates, "rbCoordinates")
        Me.rbCoordinates.ForeColor = System.Drawing.Color.White
        Me.rbCoordinates.Name = "rbCoordinates"
        '
        'rbSelectedCache
        '
        Me.rbSelectedCache.Checked = True
        resources.ApplyResources(Me.rbSelectedCache, "rbSelectedCache")
        Me.rbSelectedCache.ForeColor = System.Drawing.Color.White
        Me.rbSelectedCache.Name = "rbSelectedCache"
        '
        'Caption
        '
        Me.Caption.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Caption, "Caption")
        Me.Caption.ForeColor = System.Drawing.Color.White
        Me.Caption.Name = "Caption"
        '
        'frmSetCenter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Caption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSetCenter"
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private Caption As System.Windows.Forms.Label
    Friend WithEvents rbCoordinates As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectedCache As System.Windows.Forms.RadioButton
    Friend WithEvents tbMinDecEW As Controls.MaskedBox
    Friend WithEvents tbMinDecNS As Controls.MaskedBox
    Private panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbCountries As System.Windows.Forms.ComboBox
    Friend WithEvents rbPlace As System.Windows.Forms.RadioButton
    Friend WithEvents btCancel As Controls.ButtonEx
    Friend WithEvents btOK As Controls.ButtonEx
    Private WithEvents btSIP As Controls.ButtonEx
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents cbCenterEW As Controls.ButtonNSEW
    Friend WithEvents cbCenterNS As Controls.ButtonNSEW
End Class
