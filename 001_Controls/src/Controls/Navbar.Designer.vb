Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NavBar
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NavBar))
        Me.pnlNav = New System.Windows.Forms.Panel
        Me.pbHelp = New System.Windows.Forms.PictureBox
        Me.pbSettings = New System.Windows.Forms.PictureBox
        Me.pbFieldNotes = New System.Windows.Forms.PictureBox
        Me.pbCounter = New System.Windows.Forms.PictureBox
        Me.pbCoordinates = New System.Windows.Forms.PictureBox
        Me.pbTransform = New System.Windows.Forms.PictureBox
        Me.pbDecrypt = New System.Windows.Forms.PictureBox
        Me.pbNotepad = New System.Windows.Forms.PictureBox
        Me.pbCalculate = New System.Windows.Forms.PictureBox
        Me.pbHTMLViewer = New System.Windows.Forms.PictureBox
        Me.pbCaches = New System.Windows.Forms.PictureBox
        Me.imlNavi32x32 = New System.Windows.Forms.ImageList
        Me.pbShowNavBar = New System.Windows.Forms.PictureBox
        Me.imlNavi64x64 = New System.Windows.Forms.ImageList
        Me.pbSetAsCenter = New System.Windows.Forms.PictureBox
        Me.pnlCachesActions = New System.Windows.Forms.Panel
        Me.pbFieldNotesContext = New System.Windows.Forms.PictureBox
        Me.pbFilter = New System.Windows.Forms.PictureBox
        Me.pbViewDetails = New System.Windows.Forms.PictureBox
        Me.imlCacheActions32x32 = New System.Windows.Forms.ImageList
        Me.imlCacheActions64x64 = New System.Windows.Forms.ImageList
        Me.pnlNotepadActions = New System.Windows.Forms.Panel
        Me.pbDelete = New System.Windows.Forms.PictureBox
        Me.pbRubber = New System.Windows.Forms.PictureBox
        Me.pbBlack = New System.Windows.Forms.PictureBox
        Me.pbRed = New System.Windows.Forms.PictureBox
        Me.pbGreen = New System.Windows.Forms.PictureBox
        Me.pbBlue = New System.Windows.Forms.PictureBox
        Me.imlNotepadActions32x32 = New System.Windows.Forms.ImageList
        Me.imlNotepadActions64x64 = New System.Windows.Forms.ImageList
        Me.pnlHTMLViewerActions = New System.Windows.Forms.Panel
        Me.pbOverviews = New System.Windows.Forms.PictureBox
        Me.pbBack = New System.Windows.Forms.PictureBox
        Me.pbForward = New System.Windows.Forms.PictureBox
        Me.pbHome = New System.Windows.Forms.PictureBox
        Me.pbOpenIE = New System.Windows.Forms.PictureBox
        Me.imlHTMLViewerActions32x32 = New System.Windows.Forms.ImageList
        Me.imlHTMLViewerActions64x64 = New System.Windows.Forms.ImageList
        Me.pnlTransformActions = New System.Windows.Forms.Panel
        Me.pbAisOne = New System.Windows.Forms.PictureBox
        Me.pbAisTwentySix = New System.Windows.Forms.PictureBox
        Me.pbSMS = New System.Windows.Forms.PictureBox
        Me.pbASCII = New System.Windows.Forms.PictureBox
        Me.pbRoman = New System.Windows.Forms.PictureBox
        Me.pbMore = New System.Windows.Forms.PictureBox
        Me.imlTransformActions32x32 = New System.Windows.Forms.ImageList
        Me.imlTransformActions64x64 = New System.Windows.Forms.ImageList
        Me.pnlEmpty = New System.Windows.Forms.Panel
        Me.pnlNav.SuspendLayout()
        Me.pnlCachesActions.SuspendLayout()
        Me.pnlNotepadActions.SuspendLayout()
        Me.pnlHTMLViewerActions.SuspendLayout()
        Me.pnlTransformActions.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlNav
        '
        Me.pnlNav.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.pnlNav.Controls.Add(Me.pbHelp)
        Me.pnlNav.Controls.Add(Me.pbSettings)
        Me.pnlNav.Controls.Add(Me.pbFieldNotes)
        Me.pnlNav.Controls.Add(Me.pbCounter)
        Me.pnlNav.Controls.Add(Me.pbCoordinates)
        Me.pnlNav.Controls.Add(Me.pbTransform)
        Me.pnlNav.Controls.Add(Me.pbDecrypt)
        Me.pnlNav.Controls.Add(Me.pbNotepad)
        Me.pnlNav.Controls.Add(Me.pbCalculate)
        Me.pnlNav.Controls.Add(Me.pbHTMLViewer)
        Me.pnlNav.Controls.Add(Me.pbCaches)
        Me.pnlNav.Location = New System.Drawing.Point(0, 0)
        Me.pnlNav.Name = "pnlNav"
        Me.pnlNav.Size = New System.Drawing.Size(320, 80)
        Me.pnlNav.Visible = False
        '
        'pbHelp
        '
        Me.pbHelp.Location = New System.Drawing.Point(190, 40)
        Me.pbHelp.Name = "pbHelp"
        Me.pbHelp.Size = New System.Drawing.Size(32, 32)
        '
        'pbSettings
        '
        Me.pbSettings.Location = New System.Drawing.Point(153, 40)
        Me.pbSettings.Name = "pbSettings"
        Me.pbSettings.Size = New System.Drawing.Size(32, 32)
        '
        'pbFieldNotes
        '
        Me.pbFieldNotes.Location = New System.Drawing.Point(79, 40)
        Me.pbFieldNotes.Name = "pbFieldNotes"
        Me.pbFieldNotes.Size = New System.Drawing.Size(32, 32)
        '
        'pbCounter
        '
        Me.pbCounter.Location = New System.Drawing.Point(42, 40)
        Me.pbCounter.Name = "pbCounter"
        Me.pbCounter.Size = New System.Drawing.Size(32, 32)
        '
        'pbCoordinates
        '
        Me.pbCoordinates.Location = New System.Drawing.Point(5, 40)
        Me.pbCoordinates.Name = "pbCoordinates"
        Me.pbCoordinates.Size = New System.Drawing.Size(32, 32)
        '
        'pbTransform
        '
        Me.pbTransform.Location = New System.Drawing.Point(190, 4)
        Me.pbTransform.Name = "pbTransform"
        Me.pbTransform.Size = New System.Drawing.Size(32, 32)
        '
        'pbDecrypt
        '
        Me.pbDecrypt.Location = New System.Drawing.Point(153, 4)
        Me.pbDecrypt.Name = "pbDecrypt"
        Me.pbDecrypt.Size = New System.Drawing.Size(32, 32)
        '
        'pbNotepad
        '
        Me.pbNotepad.Location = New System.Drawing.Point(116, 4)
        Me.pbNotepad.Name = "pbNotepad"
        Me.pbNotepad.Size = New System.Drawing.Size(32, 32)
        '
        'pbCalculate
        '
        Me.pbCalculate.Location = New System.Drawing.Point(79, 4)
        Me.pbCalculate.Name = "pbCalculate"
        Me.pbCalculate.Size = New System.Drawing.Size(32, 32)
        '
        'pbHTMLViewer
        '
        Me.pbHTMLViewer.Location = New System.Drawing.Point(42, 4)
        Me.pbHTMLViewer.Name = "pbHTMLViewer"
        Me.pbHTMLViewer.Size = New System.Drawing.Size(32, 32)
        '
        'pbCaches
        '
        Me.pbCaches.Location = New System.Drawing.Point(5, 4)
        Me.pbCaches.Name = "pbCaches"
        Me.pbCaches.Size = New System.Drawing.Size(32, 32)
        '
        'imlNavi32x32
        '
        Me.imlNavi32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlNavi32x32.Images.Clear()
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.imlNavi32x32.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        '
        'pbShowNavBar
        '
        Me.pbShowNavBar.Location = New System.Drawing.Point(0, 0)
        Me.pbShowNavBar.Name = "pbShowNavBar"
        Me.pbShowNavBar.Size = New System.Drawing.Size(320, 22)
        Me.pbShowNavBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'imlNavi64x64
        '
        Me.imlNavi64x64.ImageSize = New System.Drawing.Size(64, 64)
        Me.imlNavi64x64.Images.Clear()
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource20"), System.Drawing.Image))
        Me.imlNavi64x64.Images.Add(CType(resources.GetObject("resource21"), System.Drawing.Image))
        '
        'pbSetAsCenter
        '
        Me.pbSetAsCenter.Location = New System.Drawing.Point(79, 4)
        Me.pbSetAsCenter.Name = "pbSetAsCenter"
        Me.pbSetAsCenter.Size = New System.Drawing.Size(32, 32)
        '
        'pnlCachesActions
        '
        Me.pnlCachesActions.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.pnlCachesActions.Controls.Add(Me.pbFieldNotesContext)
        Me.pnlCachesActions.Controls.Add(Me.pbFilter)
        Me.pnlCachesActions.Controls.Add(Me.pbViewDetails)
        Me.pnlCachesActions.Controls.Add(Me.pbSetAsCenter)
        Me.pnlCachesActions.Location = New System.Drawing.Point(0, 80)
        Me.pnlCachesActions.Name = "pnlCachesActions"
        Me.pnlCachesActions.Size = New System.Drawing.Size(320, 40)
        '
        'pbFieldNotesContext
        '
        Me.pbFieldNotesContext.Location = New System.Drawing.Point(116, 4)
        Me.pbFieldNotesContext.Name = "pbFieldNotesContext"
        Me.pbFieldNotesContext.Size = New System.Drawing.Size(32, 32)
        '
        'pbFilter
        '
        Me.pbFilter.Location = New System.Drawing.Point(42, 4)
        Me.pbFilter.Name = "pbFilter"
        Me.pbFilter.Size = New System.Drawing.Size(32, 32)
        '
        'pbViewDetails
        '
        Me.pbViewDetails.Location = New System.Drawing.Point(5, 4)
        Me.pbViewDetails.Name = "pbViewDetails"
        Me.pbViewDetails.Size = New System.Drawing.Size(32, 32)
        '
        'imlCacheActions32x32
        '
        Me.imlCacheActions32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlCacheActions32x32.Images.Clear()
        Me.imlCacheActions32x32.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.imlCacheActions32x32.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.imlCacheActions32x32.Images.Add(CType(resources.GetObject("resource24"), System.Drawing.Image))
        Me.imlCacheActions32x32.Images.Add(CType(resources.GetObject("resource25"), System.Drawing.Image))
        '
        'imlCacheActions64x64
        '
        Me.imlCacheActions64x64.ImageSize = New System.Drawing.Size(64, 64)
        Me.imlCacheActions64x64.Images.Clear()
        Me.imlCacheActions64x64.Images.Add(CType(resources.GetObject("resource26"), System.Drawing.Image))
        Me.imlCacheActions64x64.Images.Add(CType(resources.GetObject("resource27"), System.Drawing.Image))
        Me.imlCacheActions64x64.Images.Add(CType(resources.GetObject("resource28"), System.Drawing.Image))
        Me.imlCacheActions64x64.Images.Add(CType(resources.GetObject("resource29"), System.Drawing.Image))
        '
        'pnlNotepadActions
        '
        Me.pnlNotepadActions.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.pnlNotepadActions.Controls.Add(Me.pbDelete)
        Me.pnlNotepadActions.Controls.Add(Me.pbRubber)
        Me.pnlNotepadActions.Controls.Add(Me.pbBlack)
        Me.pnlNotepadActions.Controls.Add(Me.pbRed)
        Me.pnlNotepadActions.Controls.Add(Me.pbGreen)
        Me.pnlNotepadActions.Controls.Add(Me.pbBlue)
        Me.pnlNotepadActions.Location = New System.Drawing.Point(0, 80)
        Me.pnlNotepadActions.Name = "pnlNotepadActions"
        Me.pnlNotepadActions.Size = New System.Drawing.Size(320, 40)
        '
        'pbDelete
        '
        Me.pbDelete.Location = New System.Drawing.Point(190, 4)
        Me.pbDelete.Name = "pbDelete"
        Me.pbDelete.Size = New System.Drawing.Size(32, 32)
        '
        'pbRubber
        '
        Me.pbRubber.Location = New System.Drawing.Point(153, 4)
        Me.pbRubber.Name = "pbRubber"
        Me.pbRubber.Size = New System.Drawing.Size(32, 32)
        '
        'pbBlack
        '
        Me.pbBlack.Location = New System.Drawing.Point(5, 4)
        Me.pbBlack.Name = "pbBlack"
        Me.pbBlack.Size = New System.Drawing.Size(32, 32)
        '
        'pbRed
        '
        Me.pbRed.Location = New System.Drawing.Point(42, 4)
        Me.pbRed.Name = "pbRed"
        Me.pbRed.Size = New System.Drawing.Size(32, 32)
        '
        'pbGreen
        '
        Me.pbGreen.Location = New System.Drawing.Point(79, 4)
        Me.pbGreen.Name = "pbGreen"
        Me.pbGreen.Size = New System.Drawing.Size(32, 32)
        '
        'pbBlue
        '
        Me.pbBlue.Location = New System.Drawing.Point(116, 4)
        Me.pbBlue.Name = "pbBlue"
        Me.pbBlue.Size = New System.Drawing.Size(32, 32)
        '
        'imlNotepadActions32x32
        '
        Me.imlNotepadActions32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlNotepadActions32x32.Images.Clear()
        Me.imlNotepadActions32x32.Images.Add(CType(resources.GetObject("resource30"), System.Drawing.Image))
        Me.imlNotepadActions32x32.Images.Add(CType(resources.GetObject("resource31"), System.Drawing.Image))
        Me.imlNotepadActions32x32.Images.Add(CType(resources.GetObject("resource32"), System.Drawing.Image))
        Me.imlNotepadActions32x32.Images.Add(CType(resources.GetObject("resource33"), System.Drawing.Image))
        Me.imlNotepadActions32x32.Images.Add(CType(resources.GetObject("resource34"), System.Drawing.Image))
        Me.imlNotepadActions32x32.Images.Add(CType(resources.GetObject("resource35"), System.Drawing.Image))
        '
        'imlNotepadActions64x64
        '
        Me.imlNotepadActions64x64.ImageSize = New System.Drawing.Size(64, 64)
        Me.imlNotepadActions64x64.Images.Clear()
        Me.imlNotepadActions64x64.Images.Add(CType(resources.GetObject("resource36"), System.Drawing.Image))
        Me.imlNotepadActions64x64.Images.Add(CType(resources.GetObject("resource37"), System.Drawing.Image))
        Me.imlNotepadActions64x64.Images.Add(CType(resources.GetObject("resource38"), System.Drawing.Image))
        Me.imlNotepadActions64x64.Images.Add(CType(resources.GetObject("resource39"), System.Drawing.Image))
        Me.imlNotepadActions64x64.Images.Add(CType(resources.GetObject("resource40"), System.Drawing.Image))
        Me.imlNotepadActions64x64.Images.Add(CType(resources.GetObject("resource41"), System.Drawing.Image))
        '
        'pnlHTMLViewerActions
        '
        Me.pnlHTMLViewerActions.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.pnlHTMLViewerActions.Controls.Add(Me.pbOverviews)
        Me.pnlHTMLViewerActions.Controls.Add(Me.pbBack)
        Me.pnlHTMLViewerActions.Controls.Add(Me.pbForward)
        Me.pnlHTMLViewerActions.Controls.Add(Me.pbHome)
        Me.pnlHTMLViewerActions.Controls.Add(Me.pbOpenIE)
        Me.pnlHTMLViewerActions.Location = New System.Drawing.Point(0, 80)
        Me.pnlHTMLViewerActions.Name = "pnlHTMLViewerActions"
        Me.pnlHTMLViewerActions.Size = New System.Drawing.Size(320, 40)
        '
        'pbOverviews
        '
        Me.pbOverviews.Location = New System.Drawing.Point(153, 4)
        Me.pbOverviews.Name = "pbOverviews"
        Me.pbOverviews.Size = New System.Drawing.Size(32, 32)
        '
        'pbBack
        '
        Me.pbBack.Location = New System.Drawing.Point(5, 4)
        Me.pbBack.Name = "pbBack"
        Me.pbBack.Size = New System.Drawing.Size(32, 32)
        '
        'pbForward
        '
        Me.pbForward.Location = New System.Drawing.Point(42, 4)
        Me.pbForward.Name = "pbForward"
        Me.pbForward.Size = New System.Drawing.Size(32, 32)
        '
        'pbHome
        '
        Me.pbHome.Location = New System.Drawing.Point(79, 4)
        Me.pbHome.Name = "pbHome"
        Me.pbHome.Size = New System.Drawing.Size(32, 32)
        '
        'pbOpenIE
        '
        Me.pbOpenIE.Location = New System.Drawing.Point(116, 4)
        Me.pbOpenIE.Name = "pbOpenIE"
        Me.pbOpenIE.Size = New System.Drawing.Size(32, 32)
        '
        'imlHTMLViewerActions32x32
        '
        Me.imlHTMLViewerActions32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlHTMLViewerActions32x32.Images.Clear()
        Me.imlHTMLViewerActions32x32.Images.Add(CType(resources.GetObject("resource42"), System.Drawing.Image))
        Me.imlHTMLViewerActions32x32.Images.Add(CType(resources.GetObject("resource43"), System.Drawing.Image))
        Me.imlHTMLViewerActions32x32.Images.Add(CType(resources.GetObject("resource44"), System.Drawing.Image))
        Me.imlHTMLViewerActions32x32.Images.Add(CType(resources.GetObject("resource45"), System.Drawing.Image))
        Me.imlHTMLViewerActions32x32.Images.Add(CType(resources.GetObject("resource46"), System.Drawing.Image))
        '
        'imlHTMLViewerActions64x64
        '
        Me.imlHTMLViewerActions64x64.ImageSize = New System.Drawing.Size(64, 64)
        Me.imlHTMLViewerActions64x64.Images.Clear()
        Me.imlHTMLViewerActions64x64.Images.Add(CType(resources.GetObject("resource47"), System.Drawing.Image))
        Me.imlHTMLViewerActions64x64.Images.Add(CType(resources.GetObject("resource48"), System.Drawing.Image))
        Me.imlHTMLViewerActions64x64.Images.Add(CType(resources.GetObject("resource49"), System.Drawing.Image))
        Me.imlHTMLViewerActions64x64.Images.Add(CType(resources.GetObject("resource50"), System.Drawing.Image))
        Me.imlHTMLViewerActions64x64.Images.Add(CType(resources.GetObject("resource51"), System.Drawing.Image))
        '
        'pnlTransformActions
        '
        Me.pnlTransformActions.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.pnlTransformActions.Controls.Add(Me.pbAisOne)
        Me.pnlTransformActions.Controls.Add(Me.pbAisTwentySix)
        Me.pnlTransformActions.Controls.Add(Me.pbSMS)
        Me.pnlTransformActions.Controls.Add(Me.pbASCII)
        Me.pnlTransformActions.Controls.Add(Me.pbRoman)
        Me.pnlTransformActions.Controls.Add(Me.pbMore)
        Me.pnlTransformActions.Location = New System.Drawing.Point(0, 80)
        Me.pnlTransformActions.Name = "pnlTransformActions"
        Me.pnlTransformActions.Size = New System.Drawing.Size(320, 40)
        '
        'pbAisOne
        '
        Me.pbAisOne.Location = New System.Drawing.Point(5, 4)
        Me.pbAisOne.Name = "pbAisOne"
        Me.pbAisOne.Size = New System.Drawing.Size(32, 32)
        '
        'pbAisTwentySix
        '
        Me.pbAisTwentySix.Location = New System.Drawing.Point(42, 4)
        Me.pbAisTwentySix.Name = "pbAisTwentySix"
        Me.pbAisTwentySix.Size = New System.Drawing.Size(32, 32)
        '
        'pbSMS
        '
        Me.pbSMS.Location = New System.Drawing.Point(79, 4)
        Me.pbSMS.Name = "pbSMS"
        Me.pbSMS.Size = New System.Drawing.Size(32, 32)
        '
        'pbASCII
        '
        Me.pbASCII.Location = New System.Drawing.Point(116, 4)
        Me.pbASCII.Name = "pbASCII"
        Me.pbASCII.Size = New System.Drawing.Size(32, 32)
        '
        'pbRoman
        '
        Me.pbRoman.Location = New System.Drawing.Point(153, 4)
        Me.pbRoman.Name = "pbRoman"
        Me.pbRoman.Size = New System.Drawing.Size(32, 32)
        '
        'pbMore
        '
        Me.pbMore.Location = New System.Drawing.Point(190, 4)
        Me.pbMore.Name = "pbMore"
        Me.pbMore.Size = New System.Drawing.Size(32, 32)
        '
        'imlTransformActions32x32
        '
        Me.imlTransformActions32x32.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlTransformActions32x32.Images.Clear()
        Me.imlTransformActions32x32.Images.Add(CType(resources.GetObject("resource52"), System.Drawing.Image))
        Me.imlTransformActions32x32.Images.Add(CType(resources.GetObject("resource53"), System.Drawing.Image))
        Me.imlTransformActions32x32.Images.Add(CType(resources.GetObject("resource54"), System.Drawing.Image))
        Me.imlTransformActions32x32.Images.Add(CType(resources.GetObject("resource55"), System.Drawing.Image))
        Me.imlTransformActions32x32.Images.Add(CType(resources.GetObject("resource56"), System.Drawing.Image))
        Me.imlTransformActions32x32.Images.Add(CType(resources.GetObject("resource57"), System.Drawing.Image))
        '
        'imlTransformActions64x64
        '
        Me.imlTransformActions64x64.ImageSize = New System.Drawing.Size(64, 64)
        Me.imlTransformActions64x64.Images.Clear()
        Me.imlTransformActions64x64.Images.Add(CType(resources.GetObject("resource58"), System.Drawing.Image))
        Me.imlTransformActions64x64.Images.Add(CType(resources.GetObject("resource59"), System.Drawing.Image))
        Me.imlTransformActions64x64.Images.Add(CType(resources.GetObject("resource60"), System.Drawing.Image))
        Me.imlTransformActions64x64.Images.Add(CType(resources.GetObject("resource61"), System.Drawing.Image))
        Me.imlTransformActions64x64.Images.Add(CType(resources.GetObject("resource62"), System.Drawing.Image))
        Me.imlTransformActions64x64.Images.Add(CType(resources.GetObject("resource63"), System.Drawing.Image))
        '
        'pnlEmpty
        '
        Me.pnlEmpty.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.pnlEmpty.Location = New System.Drawing.Point(0, 80)
        Me.pnlEmpty.Name = "pnlEmpty"
        Me.pnlEmpty.Size = New System.Drawing.Size(320, 40)
        '
        'NavBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.Controls.Add(Me.pnlCachesActions)
        Me.Controls.Add(Me.pnlNotepadActions)
        Me.Controls.Add(Me.pnlHTMLViewerActions)
        Me.Controls.Add(Me.pbShowNavBar)
        Me.Controls.Add(Me.pnlNav)
        Me.Controls.Add(Me.pnlTransformActions)
        Me.Controls.Add(Me.pnlEmpty)
        Me.Name = "NavBar"
        Me.Size = New System.Drawing.Size(320, 22)
        Me.pnlNav.ResumeLayout(False)
        Me.pnlCachesActions.ResumeLayout(False)
        Me.pnlNotepadActions.ResumeLayout(False)
        Me.pnlHTMLViewerActions.ResumeLayout(False)
        Me.pnlTransformActions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlNav As System.Windows.Forms.Panel
    Friend WithEvents pbCaches As System.Windows.Forms.PictureBox
    Friend WithEvents imlNavi32x32 As System.Windows.Forms.ImageList
    Friend WithEvents pbShowNavBar As System.Windows.Forms.PictureBox
    Friend WithEvents imlNavi64x64 As System.Windows.Forms.ImageList
    Friend WithEvents pbHTMLViewer As System.Windows.Forms.PictureBox
    Friend WithEvents pbCalculate As System.Windows.Forms.PictureBox
    Friend WithEvents pbNotepad As System.Windows.Forms.PictureBox
    Friend WithEvents pbTransform As System.Windows.Forms.PictureBox
    Friend WithEvents pbDecrypt As System.Windows.Forms.PictureBox
    Friend WithEvents pbCounter As System.Windows.Forms.PictureBox
    Friend WithEvents pbCoordinates As System.Windows.Forms.PictureBox
    Friend WithEvents pbFieldNotes As System.Windows.Forms.PictureBox
    Friend WithEvents pbSetAsCenter As System.Windows.Forms.PictureBox
    Friend WithEvents pnlCachesActions As System.Windows.Forms.Panel
    Friend WithEvents imlCacheActions32x32 As System.Windows.Forms.ImageList
    Friend WithEvents imlCacheActions64x64 As System.Windows.Forms.ImageList
    Friend WithEvents pbFilter As System.Windows.Forms.PictureBox
    Friend WithEvents pbViewDetails As System.Windows.Forms.PictureBox
    Friend WithEvents pbSettings As System.Windows.Forms.PictureBox
    Friend WithEvents pbFieldNotesContext As System.Windows.Forms.PictureBox
    Friend WithEvents pnlNotepadActions As System.Windows.Forms.Panel
    Friend WithEvents pbBlack As System.Windows.Forms.PictureBox
    Friend WithEvents pbRed As System.Windows.Forms.PictureBox
    Friend WithEvents pbGreen As System.Windows.Forms.PictureBox
    Friend WithEvents pbBlue As System.Windows.Forms.PictureBox
    Friend WithEvents pbDelete As System.Windows.Forms.PictureBox
    Friend WithEvents pbRubber As System.Windows.Forms.PictureBox
    Friend WithEvents imlNotepadActions32x32 As System.Windows.Forms.ImageList
    Friend WithEvents imlNotepadActions64x64 As System.Windows.Forms.ImageList
    Friend WithEvents pnlHTMLViewerActions As System.Windows.Forms.Panel
    Friend WithEvents pbBack As System.Windows.Forms.PictureBox
    Friend WithEvents pbForward As System.Windows.Forms.PictureBox
    Friend WithEvents pbHome As System.Windows.Forms.PictureBox
    Friend WithEvents pbOpenIE As System.Windows.Forms.PictureBox
    Friend WithEvents imlHTMLViewerActions32x32 As System.Windows.Forms.ImageList
    Friend WithEvents imlHTMLViewerActions64x64 As System.Windows.Forms.ImageList
    Friend WithEvents pbOverviews As System.Windows.Forms.PictureBox
    Friend WithEvents pbHelp As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTransformActions As System.Windows.Forms.Panel
    Friend WithEvents pbAisOne As System.Windows.Forms.PictureBox
    Friend WithEvents pbAisTwentySix As System.Windows.Forms.PictureBox
    Friend WithEvents pbSMS As System.Windows.Forms.PictureBox
    Friend WithEvents pbASCII As System.Windows.Forms.PictureBox
    Friend WithEvents pbRoman As System.Windows.Forms.PictureBox
    Friend WithEvents pbMore As System.Windows.Forms.PictureBox
    Friend WithEvents imlTransformActions32x32 As System.Windows.Forms.ImageList
    Friend WithEvents imlTransformActions64x64 As System.Windows.Forms.ImageList
    Friend WithEvents pnlEmpty As System.Windows.Forms.Panel

End Class
End Namespace
