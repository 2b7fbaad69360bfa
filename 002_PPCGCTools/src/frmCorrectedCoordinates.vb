''' <summary>
''' A dialog that shows original latitude and longitude in two labels and lets the user edit
''' corrected coordinates in two text boxes, with the btNS and btEW button captions exposed as NS
''' and EW. Callers set the properties before showing it, then read them back after it closes,
''' checking ClickedCancel first. The coordinate and original getters turn every underscore into
''' "0", so unfilled positions read as zeros. The form has no live dragging: mouse-down records the
''' grab point and mouse-up moves the form by the pointer's displacement.
''' </summary>
Public Class frmCorrectedCoordinates
    ''' <summary>
    ''' Only the Cancel button sets this True; OK resets it to False, so a later OK overrides an
    ''' earlier Cancel.
    ''' </summary>
    Dim bolClickedCancel As Boolean = False
    ''' <summary>
    ''' Pointer position inside the form at mouse-down, used as the drag origin on mouse-up.
    ''' </summary>
    Private Xdif, Ydif As Integer
    Public WriteOnly Property CaptionTitle() As String
        Set(ByVal value As String)
            Caption.Text = value
        End Set
    End Property
    Public Property NS() As String
        Get
            Return Me.btNS.Text.ToString
        End Get
        Set(ByVal value As String)
            Me.btNS.Text = value
        End Set
    End Property
    Public Property EW() As String
        Get
            Return Me.btEW.Text.ToString
        End Get
        Set(ByVal value As String)
            Me.btEW.Text = value
        End Set
    End Property
    Public Property CoordinateNS() As String
        Get
            ' Underscores become zeros, for example "12_.3_5" is returned as "120.305".
            Return Replace(Me.tbMinDecNS.Text, "_", "0")
        End Get
        Set(ByVal value As String)
            Me.tbMinDecNS.SetText(value)
        End Set
    End Property
    Public Property CoordinateEW() As String
        Get
            Return Replace(Me.tbMinDecEW.Text, "_", "0")
        End Get
        Set(ByVal value As String)
            Me.tbMinDecEW.SetText(value)
        End Set
    End Property
    Public Property LatOriginal() As String
        Get
            Return Replace(Me.lbLatOriginal.Text, "_", "0")
        End Get
        Set(ByVal value As String)
            Me.lbLatOriginal.Text = value

        End Set
    End Property
    Public Property LonOriginal() As String
        Get
            Return Replace(Me.lbLonOriginal.Text, "_", "0")
        End Get
        Set(ByVal value As String)
            Me.lbLonOriginal.Text = value

        End Set
    End Property
    Public ReadOnly Property ClickedCancel() As Boolean
        Get
            Return bolClickedCancel
        End Get
    End Property
    Private Enum CPTyp
        Normal = 1
        Interchanged = 2
        Removed = 3
    End Enum

    Private Sub frmCorrectedCoordinates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On a display where VGAFactor returns 2, the form opens at (20, 60) instead of (10, 30).
        Me.Location = New Point(10 * VGAFactor, 30 * VGAFactor)

    End Sub

    Private Sub frmCorrectedCoordinates_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Xdif = e.X
        Ydif = e.Y
    End Sub

    Private Sub frmCorrectedCoordinates_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' The form is pressed at (5, 5) and released at (45, 25) while it sits at (10, 30), so it
        ' moves by (40, 20) to (50, 50).
        Me.Location = New Point(Me.Location.X + e.X - Xdif, Me.Location.Y + e.Y - Ydif)
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        bolClickedCancel = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns 2 when the current autoscale height is above 96, otherwise 1, so pixel offsets
    ''' double on higher-resolution screens.
    ''' </summary>
    Public Function VGAFactor() As Integer
        If Me.CurrentAutoScaleDimensions.Height > 96 Then
            Return 2
        Else
            Return 1
        End If

    End Function

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        bolClickedCancel = True
        Me.Close()
    End Sub

    Private Sub btSIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSIP.Click
        ' Flips the input panel's Enabled state, so each press shows or hides the on-screen
        ' keyboard.
        If InputPanel1.Enabled = True Then
            InputPanel1.Enabled = False
        Else
            InputPanel1.Enabled = True
        End If
    End Sub
End Class
