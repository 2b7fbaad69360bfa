''' <summary>
''' A dialog form for entering text in one text box: callers set the caption, info label, multiline
''' mode and length limit through write-only properties, then read the result back through
''' TextBoxText with line breaks removed. Menu handlers all route into the shared Copy and Paste
''' routines, passing a CPTyp that decides whether dots and commas pass through unchanged, get
''' swapped, or get dropped. On load the form places itself at an offset scaled by VGAFactor;
''' dragging on its surface moves it, and button1 closes it.
''' </summary>
Public Class frmBigInputBox
    Public WriteOnly Property CaptionTitle() As String
        Set(ByVal value As String)
            Me.Caption.Text = value
        End Set
    End Property

    Public WriteOnly Property Info() As String
        Set(ByVal value As String)
            Me.lbInfo.Text = value
        End Set
    End Property

    Public Property TextBoxText() As String
        Get
            Dim strTempText As String = Me.tbBigInputBox.Text
            ' Every carriage return and line feed is stripped, so a multiline entry "12" CRLF "34"
            ' is returned as "1234".
            strTempText = Replace(strTempText, Chr(13), "")
            strTempText = Replace(strTempText, Chr(10), "")
            strTempText = Replace(strTempText, vbCrLf, "")
            Return strTempText
        End Get
        Set(ByVal value As String)
            Me.tbBigInputBox.Text = value
        End Set
    End Property

    Public WriteOnly Property IsMultiline() As Boolean

        Set(ByVal value As Boolean)
            Me.tbBigInputBox.Multiline() = value
        End Set
    End Property

    Public WriteOnly Property MaxLength() As Integer
        Set(ByVal value As Integer)
            Me.tbBigInputBox.MaxLength() = value
        End Set
    End Property

    Private Sub frmBigInputBox_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The offsets 10 and 30 are doubled to (20, 60) when VGAFactor reports a display denser
        ' than 96.
        Me.Location = New Point(10 * VGAFactor, 30 * VGAFactor)
    End Sub

    ''' <summary>
    ''' Cursor position inside the form at mouse-down, which MouseUp needs to work out how far the
    ''' pointer travelled.
    ''' </summary>
    Dim Xdif As Integer
    Dim Ydif As Integer
    Private Sub frmBigInputBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Xdif = e.X
        Ydif = e.Y

    End Sub

    Private Sub frmBigInputBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' Shifts the form by the pointer travel between press and release: pressed at (50,20) and
        ' released at (80,25) moves it 30 right and 5 down. The form only jumps on release and
        ' does not follow the pointer while the button is held.
        Me.Location = New Point(Me.Location.X + e.X - Xdif, Me.Location.Y + e.Y - Ydif)

    End Sub

    Private Sub button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button1.Click
        Me.Close()
    End Sub

    Public Function VGAFactor() As Integer
        ' Any scaling height above 96 gives factor 2; 96 or less gives 1.
        If Me.CurrentAutoScaleDimensions.Height > 96 Then
            Return 2
        Else
            Return 1
        End If
    End Function

    Private Sub miCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miCut.Click
        If Me.tbBigInputBox.SelectionLength > 0 Then
            ' The selected text reaches the clipboard before it is cleared, and nothing happens
            ' when no text is selected.
            Clipboard.SetDataObject(Me.tbBigInputBox.SelectedText)
            Me.tbBigInputBox.SelectedText = ""
        End If
    End Sub

    ''' <summary>
    ''' Chooses how Copy and Paste treat dots and commas: unchanged, swapped by InterchangePoints,
    ''' or deleted by RemovePoints.
    ''' </summary>
    Private Enum CPTyp

        Normal = 1
        Interchanged = 2
        Removed = 3
    End Enum

    ''' <summary>
    ''' Only the copy placed on the clipboard is transformed; the text in the box stays as it is.
    ''' </summary>
    Private Sub Copy(ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal typ As CPTyp)
        If Me.tbBigInputBox.SelectionLength > 0 Then
            Dim Temp As String = Me.tbBigInputBox.SelectedText
            'Interchange,entfernen
            If typ = CPTyp.Interchanged Then
                Temp = InterchangePoints(Temp)
            End If
            If typ = CPTyp.Removed Then
                Temp = RemovePoints(Temp)
            End If
            Clipboard.SetDataObject(Temp)
        End If
    End Sub

    Private Sub Paste(ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal Typ As CPTyp)

        ' Any selection is deleted first, so the clipboard text is inserted at the caret where the
        ' selection began.
        If Me.tbBigInputBox.SelectedText <> "" Then
            Me.tbBigInputBox.SelectedText = ""
        End If

        Dim CS As Short = Me.tbBigInputBox.SelectionStart()
        Dim Temp As String
        Dim strText As String = Me.tbBigInputBox.Text()
        ' The insert happens only when the clipboard holds text; otherwise the box keeps its
        ' content, minus the already deleted selection.
        If Clipboard.GetDataObject() Is Nothing = False AndAlso (Clipboard.GetDataObject().GetData(DataFormats.Text)) Is Nothing = False Then
            Dim CB As String = Clipboard.GetDataObject().GetData(DataFormats.Text).ToString()

            If Typ = CPTyp.Interchanged Then
                CB = InterchangePoints(CB)
            End If
            If Typ = CPTyp.Removed Then
                CB = RemovePoints(CB)
            End If
            Temp = strText.Insert(CS, CB)

            Me.tbBigInputBox.Text = Temp
        End If

    End Sub

    Private Sub miSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles miSelectAll.Click
        Me.tbBigInputBox.SelectAll()
    End Sub

    Private Sub miPasteWithRemoved_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles miPasteWithRemoved.Click
        Paste(sender, e, CPTyp.Removed)
    End Sub

    Private Sub miCopyWithRemoved_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles miCopyWithRemoved.Click
        Copy(sender, e, CPTyp.Removed)
    End Sub

    Private Sub miPasteWithInterchanged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles miPasteWithInterchanged.Click
        Paste(sender, e, CPTyp.Interchanged)
    End Sub

    Private Sub miCopyWithInterchanged_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles miCopyWithInterchanged.Click
        Copy(sender, e, CPTyp.Interchanged)
    End Sub

    Private Sub miPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles miPaste.Click
        Paste(sender, e, CPTyp.Normal)
    End Sub


    Private Sub miCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles miCopy.Click
        Copy(sender, e, CPTyp.Normal)
    End Sub

    Private Function RemovePoints(ByVal strText As String) As String
        ' Every dot and comma is dropped, so "1.234,56" becomes "123456".
        If InStr(strText, ".") > 0 Then
            strText = strText.Replace(".", "")
        End If
        If InStr(strText, ",") > 0 Then
            strText = strText.Replace(",", "")

        End If
        Return strText
    End Function

    Private Function InterchangePoints(ByVal strText As String) As String

        ' Only one direction applies. If any dot is present, all dots become commas and existing
        ' commas stay, so "1.234,56" becomes "1,234,56". Commas turn into dots only when there is
        ' no dot, so "3,5" becomes "3.5".
        If InStr(strText, ".") > 0 Then
            strText = strText.Replace(".", ",")
        ElseIf InStr(strText, ",") > 0 Then
            strText = strText.Replace(",", ".")
        End If

        Return strText
    End Function

    Public Function GetControlByName(ByVal Name As String) As System.Windows.Forms.Control
        ' Finds an instance field named with an underscore before Name, ignoring case, so
        ' "tbbiginputbox" matches "_tbBigInputBox". It returns Nothing when no such field exists.
        Dim field = [GetType]().GetField("_" & Name, Reflection.BindingFlags.IgnoreCase Or _
        Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic)

        If field Is Nothing Then Return Nothing

        Dim o As Object = field.GetValue(Me)
        Return DirectCast(o, System.Windows.Forms.Control)
    End Function

    Private Sub btSIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSIP.Click
        If InputPanel1.Enabled Then
            InputPanel1.Enabled = False

        Else
            InputPanel1.Enabled = True
        End If
    End Sub


End Class
