Partial Class frmGetDate
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Hinweis: Die folgende Prozedur ist für den Windows Form Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Private WithEvents button1 As Controls.ButtonEx
    Private Caption As System.Windows.Forms.Label
    Friend WithEvents lbInfo As System.Windows.Forms.Label
    Private WithEvents btSIP As Controls.ButtonEx
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Private panel1 As System.Windows.Forms.Panel

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGetDate))
        Me.panel1 = New System.Windows.Forms.Panel
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btSIP = New Controls.ButtonEx
        Me.lbInfo = New System.Windows.Forms.Label
        Me.button1 = New Controls.ButtonEx
        Me.Caption = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Gray
        Me.panel1.Controls.Add(Me.dtpDate)
        Me.panel1.Controls.Add(Me.btSIP)
        Me.panel1.Controls.Add(Me.lbInfo)
        Me.panel1.Controls.Add(Me.button1)
        resources.ApplyResources(Me.panel1, "panel1")
        Me.panel1.Name = "panel1"
        '
        'dtpDate
        '
        resources.ApplyResources(Me.dtpDate, "dtpDate")
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.dtpDate.MinDate = New Date(2000, 3, 5, 0, 0, 0, 0)
        Me.dtpDate.Name = "dtpDate"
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
        'frmGetDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.Caption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmGetDate"
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
