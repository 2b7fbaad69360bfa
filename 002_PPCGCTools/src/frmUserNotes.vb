' Edits two text boxes on a tab control, user notes and a log section, exposed through properties,
' and records in ClickedCancel whether the form was closed from the Cancel or the OK menu item.
' The caller sets SolverValues so the copy button can append them to the notes. SetFocus runs on
' load, activation and tab change, and ties the selected tab to which box gets focus and whether
' the copy button shows. The menu items cut, copy, paste and select all act on the focused text
' box found by a recursive search of the controls, and SetPanelSize shrinks the background panel
' while the soft input panel is enabled.
Imports Microsoft.WindowsCE.Forms

Public Class frmUserNotes
    ''' <summary>
    ''' Starts False, so closing the form without either menu item reports no cancel.
    ''' </summary>
    Private bolClickedCancel As Boolean = False
    Private strSolverValues As String = ""

    Public Property UserNotes() As String
        Get
            Return tbUserNotes.Text.ToString
        End Get
        Set(ByVal value As String)
            tbUserNotes.Text = value
        End Set
    End Property

    Public WriteOnly Property SolverValues() As String
        Set(ByVal value As String)
            strSolverValues = value
        End Set
    End Property

    Public Property LogSection() As String
        Get
            Return tbLogSection.Text.ToString
        End Get
        Set(ByVal value As String)
            tbLogSection.Text = value
        End Set
    End Property

    Public ReadOnly Property ClickedCancel() As Boolean
        Get
            Return bolClickedCancel
        End Get
    End Property

    Private Sub miOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miOK.Click
        bolClickedCancel = False
        Me.Close()
    End Sub

    Private Sub miCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCancel.Click
        bolClickedCancel = True
        Me.Close()
    End Sub
    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        SetPanelSize()
    End Sub

    Private Sub frmUserNotes_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        SetFocus()
    End Sub

    Private Sub frmUserNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFocus()
    End Sub

    Private Sub frmUserNotes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        SetPanelSize()
    End Sub

    Private Sub miCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCut.Click
        ' user wants to cut the current selection to the clipboard
        Try
            ' ActiveControl returns Nothing or a non-TextBox when focus is elsewhere; the use or
            ' conversion then throws and the empty Catch ends the action without effect.
            Dim tbActiveControl As TextBox = ActiveControl
            If tbActiveControl.SelectionLength > 0 Then
                ' place current selection in the clipboard
                Clipboard.SetDataObject(tbActiveControl.SelectedText)
                ' clear selected text from text
                tbActiveControl.SelectedText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub miCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCopy.Click
        ' user wants to copy the current selection to the clipboard
        Try
            Dim tbActiveControl As TextBox = ActiveControl
            If tbActiveControl.SelectionLength > 0 Then
                ' place current selection in the clipboard
                Dim x As String = tbActiveControl.SelectedText
                Clipboard.SetDataObject(x)
            End If
        Catch
        End Try
    End Sub

    Private Sub miPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miPaste.Click
        ' user wants to insert text from the clipboard into the current
        ' insertion point
        Try
            Dim tbActiveControl As TextBox = ActiveControl
            If tbActiveControl.SelectedText <> "" Then
                ' clear current selection first
                tbActiveControl.SelectedText = ""
            End If
            ' get the current insertion point
            Dim index As Short = tbActiveControl.SelectionStart
            Dim newText As String
            Dim currText As String = tbActiveControl.Text
            ' paste it into the text
            If Not Clipboard.GetDataObject.GetData(DataFormats.Text) Is Nothing Then
                Dim insertText As String = Clipboard.GetDataObject.GetData(DataFormats.Text).ToString
                ' insert the text into the text
                newText = currText.Insert(index, insertText)
                ' place the new text into the textbox, losing any current selection
                tbActiveControl.Text = newText
            End If
        Catch
        End Try
    End Sub

    Private Sub miSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelectAll.Click
        ' user wants to select all the text in the current control
        Try
            Dim tbActiveControl As TextBox = ActiveControl
            tbActiveControl.SelectAll()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The getter searches the control tree instead of relying on the form's own tracking, and the
    ''' setter calls Focus only when the control is not already focused.
    ''' </summary>
    Public Overridable Property ActiveControl() As Control
        Get
            Return GetFocusedControl(Me)
        End Get
        Set(ByVal Value As Control)
            If Not Value.Focused Then
                Value.Focus()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Depth-first search: returns the parent when it is focused, otherwise the first focused
    ''' control found among its children in Controls order, or Nothing when no control has focus.
    ''' </summary>
    Private Function GetFocusedControl(ByVal parent As Control) As Control
        If parent.Focused Then
            Return parent
        End If
        Dim ctrl2 As Control
        For Each ctrl2 In parent.Controls
            Dim ctrl As Control = Me.GetFocusedControl(ctrl2)
            If ctrl IsNot Nothing Then
                Return ctrl
            End If
        Next
        Return Nothing
    End Function

    Private Sub btCopyFromSolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCopyFromSolver.Click
        ' A line break is added only when the existing notes are not blank, e.g. empty notes
        ' become just the solver values, while "a" becomes "a", a new line, then the values.
        tbUserNotes.Text = tbUserNotes.Text & IIf(tbUserNotes.Text.Trim = "", "", vbNewLine) & strSolverValues
    End Sub

    Private Sub btDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelete.Click
        ' Only the selected tab's box is cleared: index 0 holds the notes and index 1 the log
        ' section; any other index does nothing.
        If tcUserNotes.SelectedIndex = 0 Then
            tbUserNotes.Text = ""
        ElseIf tcUserNotes.SelectedIndex = 1 Then
            tbLogSection.Text = ""
        End If
    End Sub

    Private Sub tcUserNotes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcUserNotes.SelectedIndexChanged
        SetFocus()
    End Sub
    Private Sub SetFocus()
        If tcUserNotes.SelectedIndex = 0 Then
            btCopyFromSolver.Visible = True
            tbUserNotes.Focus()
        ElseIf tcUserNotes.SelectedIndex = 1 Then
            btCopyFromSolver.Visible = False
            tbLogSection.Focus()
        End If
    End Sub

#Region " Visibility of the SIP "
    Private Sub SetPanelSize()
        ' Both sizes are reset to the client area first, so the subtraction below always starts
        ' from the full height and does not pile up over repeated resize or panel events.
        Hintergrundpanel1.Height = Me.ClientRectangle.Height
        Hintergrundpanel1.Width = Me.ClientRectangle.Width
        If Me.InputPanel1.Enabled Then
            '
            ' Shrink the background panel by the height of the InputPanel.
            '
            Hintergrundpanel1.Height -= Me.InputPanel1.Bounds.Height
        Else
            Hintergrundpanel1.Height = Me.ClientRectangle.Height
        End If
    End Sub
#End Region
End Class
