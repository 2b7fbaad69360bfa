''' <summary>
''' A date-picking dialog: the caller sets the title and info text, shows the form, then reads
''' SelectedDate once it closes. The form places itself near the top-left corner, doubling offsets
''' on high-DPI screens, can be dragged by pressing and releasing the mouse, and has a button that
''' toggles the soft input panel.
''' </summary>
Public Class frmGetDate

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form Designer erforderlich.
        InitializeComponent()

    End Sub

#Region " Captions "
    Public WriteOnly Property CaptionTitle() As String
        Set(ByVal Value As String)
            Me.Caption.Text = Value
        End Set
    End Property

    Public WriteOnly Property Info() As String
        Set(ByVal Value As String)
            Me.lbInfo.Text = Value
        End Set
    End Property

#End Region

#Region "Returncode"
    Public ReadOnly Property SelectedDate() As String
        Get
            ' CStr formats the picker value using the current culture, so the returned text's
            ' format depends on device settings.
            Return CStr(dtpDate.Value)
        End Get
    End Property
#End Region

#Region " VGA "
    Private Sub frmGetDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' At 192 DPI the factor is 2, giving the position (20, 60) instead of (10, 60/2).
        Me.Location = New Point(10 * VGAFactor(), 30 * VGAFactor())
    End Sub

    Public Function VGAFactor() As Integer
        ' Anything above the base 96 DPI counts as double scale.
        If Me.CurrentAutoScaleDimensions.Height > 96.0F Then
            Return 2
        Else
            Return 1
        End If
    End Function

#End Region

#Region " moving "
    Private Xdif As Integer
    Private Ydif As Integer

    Private Sub frmGetDate_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Xdif = e.X
        Ydif = e.Y
    End Sub

    ''' <summary>
    ''' The form moves only on release, by the distance travelled since the press: pressing at (5,
    ''' 5) and releasing at (25, 15) shifts it 20 right and 10 down.
    ''' </summary>
    Private Sub frmGetDate_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Me.Location = New Point(Me.Location.X + e.X - Xdif, Me.Location.Y + e.Y - Ydif)
    End Sub
#End Region

#Region "Buttons"
    Private Sub button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button1.Click
        Me.Close()
    End Sub

    Private Enum CPTyp
        Normal = 1
        Interchanged = 2
        Removed = 3
    End Enum
#End Region

    Private Sub btSIP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSIP.Click
        If InputPanel1.Enabled Then
            InputPanel1.Enabled = False
        Else
            InputPanel1.Enabled = True
        End If
    End Sub

End Class
