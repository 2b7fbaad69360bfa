' A navigation bar control in which square picture buttons choose which action panel appears just
' below the nav strip. Each click on a square picture button is passed on to the host as
' ActionButtonClick. At construction, icons are loaded from 32- or 64-pixel image lists chosen by
' Standard.VGAFactor, and handlers are attached to every square PictureBox in the control tree.
' The nav strip collapses and expands through the toggle button or HideButtons, which move Top and
' Height by 120 scaled pixels so the bottom edge stays fixed.
Imports OpenNETCF.Windows.Forms

Namespace Controls
Public Class NavBar

    ''' <summary>
    ''' Sender is the clicked PictureBox, which can also be an action button inside one of the
    ''' panels.
    ''' </summary>
    Public Event ActionButtonClick As EventHandler

    Protected Sub picturebox_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim sourceButton As PictureBox = CType(sender, PictureBox)

        ' Buttons are matched by Name, so a renamed control drops to the fall-through case.
        ' Action-panel buttons such as pbViewDetails also take that path, which only raises the
        ' event.
        If sourceButton.Name = "pbCaches" Then
			' The panel is placed at pnlNav's bottom minus one, so it overlaps the strip by a
			' pixel. BringToFront lifts it above the other panels stacked at the same spot.
			' Example: with pnlNav Top 0 and Height 120, the panel's Top is 119.
			pnlCachesActions.Top = pnlNav.Top + pnlNav.Height - 1
			pnlCachesActions.BringToFront()
        ElseIf sourceButton.Name = "pbNotepad" Then
			pnlNotepadActions.Top = pnlNav.Top + pnlNav.Height - 1
			pnlNotepadActions.BringToFront()
        ElseIf sourceButton.Name = "pbTransform" Then
			pnlTransformActions.Top = pnlNav.Top + pnlNav.Height - 1
			pnlTransformActions.BringToFront()
        ElseIf sourceButton.Name = "pbHTMLViewer" Then
            ShowHTMLViewerMenu()
        ElseIf sourceButton.Name = "pbCounter" Then
			' Buttons without their own actions bring pnlEmpty forward, so the previous panel is
			' covered.
			pnlEmpty.Top = pnlNav.Top + pnlNav.Height - 1
			pnlEmpty.BringToFront()
        ElseIf sourceButton.Name = "pbCoordinates" Then
			pnlEmpty.Top = pnlNav.Top + pnlNav.Height - 1
			pnlEmpty.BringToFront()
        ElseIf sourceButton.Name = "pbDecrypt" Then
			pnlEmpty.Top = pnlNav.Top + pnlNav.Height - 1
			pnlEmpty.BringToFront()
        ElseIf sourceButton.Name = "pbCalculate" Then
			pnlEmpty.Top = pnlNav.Top + pnlNav.Height - 1
			pnlEmpty.BringToFront()
        ElseIf sourceButton.Name = "pbSettings" Then
			pnlEmpty.Top = pnlNav.Top + pnlNav.Height - 1
			pnlEmpty.BringToFront()
        End If
        ' The event fires after the panel switch, so handlers already see the new panel on top.
        OnActionButtonClick(sourceButton, e)

    End Sub

    ''' <summary>
    ''' Has default Public access, so the host can also show the HTML viewer actions directly.
    ''' </summary>
    Sub ShowHTMLViewerMenu()
        pnlHTMLViewerActions.Top = pnlNav.Top + pnlNav.Height - 1
        pnlHTMLViewerActions.BringToFront()
    End Sub

    Protected Overridable Sub OnActionButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent ActionButtonClick(sender, e)
    End Sub

    ''' <summary>
    ''' True collapses and False expands; a value matching the current state changes nothing.
    ''' </summary>
    WriteOnly Property HideButtons() As Boolean
        Set(ByVal Value As Boolean)
            ShowAndHideButtons(Value)
        End Set
    End Property

    Private Sub pbShowNavBar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbShowNavBar.Click
        ' Passing the current visibility makes a toggle: a visible strip hides and a hidden one
        ' shows.
        ShowAndHideButtons(pnlNav.Visible)
    End Sub

    Private Sub ShowAndHideButtons(ByVal Hide As Boolean)
		' Each branch requires the opposite current state, so the shift is applied only once.
		' Example: with VGAFactor 2, Top grows by 240 and Height shrinks by 240, leaving the
		' bottom edge where it was.
		If Hide And pnlNav.Visible Then
			pbShowNavBar.Top = 0
			Me.Top = Me.Top + 120 * Standard.VGAFactor
			Me.Height = Me.Height - 120 * Standard.VGAFactor
			pnlNav.Visible = False

			pbShowNavBar.Image = My.Resources.images.shownavbar
		ElseIf Not Hide And Not pnlNav.Visible Then
			pbShowNavBar.Top = 120 * Standard.VGAFactor
			Me.Top = Me.Top - 120 * Standard.VGAFactor
			Me.Height = Me.Height + 120 * Standard.VGAFactor

			pnlNav.Visible = True

			pbShowNavBar.Image = My.Resources.images.hidenavbar
		End If
    End Sub

    Private Sub InitIcons()
        Dim list As System.Windows.Forms.ImageList
        ' VGAFactor 2 selects the 64x64 lists and any other value the 32x32 ones. The image
        ' indices below must match each list's order.
        If Standard.VGAFactor = 2 Then
            list = imlNavi64x64
        Else
            list = imlNavi32x32
        End If
        pbCaches.Image = list.Images(0)
        pbHTMLViewer.Image = list.Images(1)
        pbCalculate.Image = list.Images(2)
        pbNotepad.Image = list.Images(3)
        pbDecrypt.Image = list.Images(4)
        pbTransform.Image = list.Images(5)
        pbCoordinates.Image = list.Images(6)
        pbCounter.Image = list.Images(7)
        pbFieldNotes.Image = list.Images(8)
        pbSettings.Image = list.Images(9)
        pbHelp.Image = list.Images(10)

        If Standard.VGAFactor = 2 Then
            list = imlCacheActions64x64
        Else
            list = imlCacheActions32x32
        End If
        pbViewDetails.Image = list.Images(0)
        pbFilter.Image = list.Images(1)
        pbSetAsCenter.Image = list.Images(2)
        pbFieldNotesContext.Image = list.Images(3)

        If Standard.VGAFactor = 2 Then
            list = imlNotepadActions64x64
        Else
            list = imlNotepadActions32x32
        End If
        pbBlack.Image = list.Images(0)
        pbRed.Image = list.Images(1)
        pbGreen.Image = list.Images(2)
        pbBlue.Image = list.Images(3)
        pbRubber.Image = list.Images(4)
        pbDelete.Image = list.Images(5)

        If Standard.VGAFactor = 2 Then
            list = imlHTMLViewerActions64x64
        Else
            list = imlHTMLViewerActions32x32
        End If
        pbBack.Image = list.Images(0)
        pbForward.Image = list.Images(1)
        pbHome.Image = list.Images(2)
        pbOpenIE.Image = list.Images(3)
        pbOverviews.Image = list.Images(4)

        If Standard.VGAFactor = 2 Then
            list = imlTransformActions64x64
        Else
            list = imlTransformActions32x32
        End If
        pbAisOne.Image = list.Images(0)
        pbAisTwentySix.Image = list.Images(1)
        pbSMS.Image = list.Images(2)
        pbASCII.Image = list.Images(3)
        pbRoman.Image = list.Images(4)
        pbMore.Image = list.Images(5)
    End Sub

    Private Sub NavBar_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' On every resize, the width is forced to the primary screen width and the toggle image is
        ' reapplied to match pnlNav's state.
        Dim NewSize As Integer = Screen.PrimaryScreen.Bounds.Width
        Me.Width = NewSize
        pbShowNavBar.Width = NewSize

        If Not pnlNav.Visible Then
            pbShowNavBar.Image = My.Resources.images.shownavbar
        Else
            pbShowNavBar.Image = My.Resources.images.hidenavbar
        End If
    End Sub

    Private Sub myMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim sourceButton As PictureBox = CType(sender, PictureBox)
        ' Shifting by 2*VGAFactor gives a pressed look. myMouseUp subtracts the same amount, which
        ' relies on each down being followed by an up.
        sourceButton.Left = sourceButton.Left + 2 * Standard.VGAFactor
        sourceButton.Top = sourceButton.Top + 2 * Standard.VGAFactor
    End Sub

    Private Sub myMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
		Dim sourceButton As PictureBox = CType(sender, PictureBox)
		sourceButton.Left = sourceButton.Left - 2 * Standard.VGAFactor
		sourceButton.Top = sourceButton.Top - 2 * Standard.VGAFactor
    End Sub

    Public Sub New()
        InitializeComponent()
        ' InitIcons and Addhandlers use the designer-created controls, so they must follow
        ' InitializeComponent.
        InitIcons()
        Addhandlers(Me)
    End Sub

    Private Sub Addhandlers(ByVal parent As System.Windows.Forms.Control)
        ' Only square PictureBoxes receive the handlers. The recursion through Controls reaches
        ' buttons nested inside panels.
        If TypeOf parent Is PictureBox And parent.Height = parent.Width Then
            AddHandler parent.Click, New EventHandler(AddressOf picturebox_Click)
            AddHandler parent.MouseDown, New MouseEventHandler(AddressOf myMouseDown)
            AddHandler parent.MouseUp, New MouseEventHandler(AddressOf myMouseUp)
        End If

        Dim child As Control
        For Each child In parent.Controls
            Addhandlers(child)
        Next child
    End Sub

End Class
End Namespace
