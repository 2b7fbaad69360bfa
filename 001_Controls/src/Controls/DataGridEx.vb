' Extends DataGrid so that dragging with a button held down scrolls the grid, and adds two column
' styles that paint their own cells. OnMouseDown uses a hit test to decide whether a press may
' start a finger scroll, and records where it happened. OnMouseMove turns the distance moved since
' then into scroll bar changes, reaching the grid's private scroll bars by reflection. IconColumn
' draws a bitmap chosen by the cell value. CustomSelectionColumn tints or shades the background
' and then draws the text. Both read the cell through the column's PropertyDescriptor and the
' CurrencyManager row passed to Paint.
Imports System.ComponentModel
Imports System.Reflection

Namespace Controls

Public Class DataGridEx : Inherits DataGrid : Implements ISupportInitialize

    ''' <summary>
    ''' Empty: implementing ISupportInitialize lets code that brackets setup with BeginInit and
    ''' EndInit call them on this grid; nothing is deferred between the two calls.
    ''' </summary>
    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub 'BeginInit
    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub 'EndInit

    ' Finger Scrolling
    Private FingerScroll As Boolean = True

    ''' <summary>
    ''' OnMouseDown rewrites the backing flag on every press, so a value set here holds only until
    ''' the next button press.
    ''' </summary>
    Public Property useFingerScroll() As Boolean
        Get
            Return FingerScroll
        End Get
        Set(ByVal Value As Boolean)
            FingerScroll = Value
        End Set
    End Property ' FingerScroll

    Protected Overrides Sub OnMouseDown(ByVal mea As System.Windows.Forms.MouseEventArgs)
        Dim hti As HitTestInfo
        hti = Me.HitTest(mea.X, mea.Y)

        ' Presses on a column header or a resize edge leave those gestures to DataGrid and block
        ' scrolling until the next press. A press anywhere else arms scrolling.
        Select Case hti.Type
            Case DataGrid.HitTestType.ColumnHeader
                FingerScroll = False
            Case DataGrid.HitTestType.ColumnResize
                FingerScroll = False
            Case Else
                FingerScroll = True
        End Select

        ' Storing the hit coords for trackimg for Finger Scrolling
        If FingerScroll = True Then
            ' mX and mY are the reference point that OnMouseMove measures drag distance from.
            mX = mea.X
            mY = mea.Y
        End If

        ' Called after the state update so DataGrid still does its own handling of the same press.
        MyBase.OnMouseDown(mea)
    End Sub ' OnMouseDown

    Dim VGA As Integer

    ''' <summary>
    ''' Last press or scroll position. mX moves only when a horizontal step fires, while mY moves on
    ''' every handled move.
    ''' </summary>
    Private mX As Integer = 0
    Private mY As Integer = 0
    Protected Overrides Sub OnMouseMove(ByVal mea As System.Windows.Forms.MouseEventArgs)

        ' On the device a move comes only while the stylus is down; here also while the pointer
        ' hovers, so only moves with a button down scroll.
        If FingerScroll = True And VisibleRowCount > 0 And mea.Button <> MouseButtons.None Then

            Dim VS As VScrollBar
            ' The scroll bars are private DataGrid fields read by reflection: m_sbVert and
            ' m_sbHorz on the device, vert_scrollbar and horiz_scrollbar under Mono.
            Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.GetField
            ' If picks whichever field name exists on DataGrid, and GetValue then reads this
            ' grid's instance of that scroll bar.
            VS = CType(If(GetType(DataGrid).GetField("m_sbVert", flags), GetType(DataGrid).GetField("vert_scrollbar", flags)).GetValue(Me), VScrollBar)

            Dim HS As HScrollBar
            HS = CType(If(GetType(DataGrid).GetField("m_sbHorz", flags), GetType(DataGrid).GetField("horiz_scrollbar", flags)).GetValue(Me), HScrollBar)

            ' Drag distance since the stored point; positive values mean the pointer moved right
            ' or down.
            Dim myd, mxd As Integer
            mxd = mea.X - mX
            myd = mea.Y - mY

            ' Horizontal scrolling steps by a fifth of Maximum once the drag passes 50 px times
            ' VGAFactor(), and dragging right lowers Value. With factor 1, Minimum 0, Maximum 400
            ' and Value 200, a 60 px drag right gives 200 - 80 = 120 and resets mX. Shorter drags
            ' keep accumulating because mX stays put.
            If mxd > 50 * VGAFactor() Then
                HS.Value = Math.Max(HS.Minimum, HS.Value - CInt(HS.Maximum / 5))
                mX = mea.X
            ElseIf mxd < -50 * VGAFactor() Then
                ' Leftward drags mirror the case above, with the result clamped at Maximum.
                HS.Value = Math.Min(HS.Maximum, HS.Value + CInt(HS.Maximum / 5))
                mX = mea.X
            End If

            ' Vertical scrolling moves one row per 5 px on every move, e.g. a 25 px drag down
            ' lowers Value by 5. The quotient rounds to Integer and mY resets each time, so 1 or 2
            ' px moves scroll nothing. A drag past the first or last row stops there.
            VS.Value = Math.Max(VS.Minimum, Math.Min(VS.Maximum, VS.Value - CInt(myd / 5)))

            mY = mea.Y
        End If

        ' Base handling still runs for every move, whether or not the grid scrolled.
        MyBase.OnMouseMove(mea)
    End Sub ' OnMouseMove

    '***************************************************
    '*** INNER CLASSES
    '***************************************************
    Public Class IconColumn : Inherits DataGridTextBoxColumn

        Private gridcontrol As DataGrid
        Private VGA As Integer
        Private SpecialIcon As String
        ''' <summary>
        ''' VGA picks the bitmap size suffix in Paint: 2 gives 32x32, 1 gives 16x16, and any other
        ''' value gives no suffix. A non-empty SpecialIcon switches the column to a mode where the
        ''' cell only decides whether that one icon appears.
        ''' </summary>
        Public Sub New(ByVal gridControl As DataGridEx, ByVal VGA As Integer, Optional ByVal SpecialIcon As String = "")
            Me.gridcontrol = gridControl
            Me.VGA = VGA
            Me.SpecialIcon = SpecialIcon
        End Sub ' New

        Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, _
        ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)

            ' path of the exe folder
            Dim NativePath As String = getAppPath()
            Dim Ico_Suffix As String = ""
            Dim Ico As Bitmap
            ' Shrinks the cell by 2 px per side for the icon. DrawBackground grows it back by 2,
            ' so the fill still covers the whole cell.
            bounds.Inflate(-2, -2)

            Dim rf As New RectangleF(bounds.X, bounds.Y, bounds.Width, bounds.Height)
            ' Cell value for this row, read from the bound list item through the column's
            ' PropertyDescriptor.
            Dim o As Object = Me.PropertyDescriptor.GetValue(source.List(rowNum))

            DrawBackground(g, bounds, rowNum, backBrush)

            If VGA = 2 Then
                Ico_Suffix = "32x32"
            ElseIf VGA = 1 Then
                Ico_Suffix = "16x16"
            End If

            ' Any failure, such as a missing file or a Nothing cell value, is swallowed, so the
            ' cell shows only its background.
            Try
                ' In SpecialIcon mode the icon is drawn only when the value's text is exactly 1.
                ' For example, SpecialIcon warn with VGA 1 loads icons\warn16x16.bmp, and any
                ' other value leaves Ico Nothing. Otherwise the value names the file: value 3 with
                ' VGA 2 loads icons\332x32.bmp under the application folder.
                If SpecialIcon <> "" Then
                    If o.ToString = "1" Then
                        Ico = New Bitmap(System.IO.Path.Combine(NativePath, "icons", SpecialIcon + Ico_Suffix + ".bmp"))
                    End If
                Else
                    Ico = New Bitmap(System.IO.Path.Combine(NativePath, "icons", o.ToString() + Ico_Suffix + ".bmp"))
                End If
            Catch ex As Exception

            End Try

            If Ico IsNot Nothing Then
                ' Drawn at natural size, shifted up and left by 2 * VGAFactor() from the shrunken
                ' bounds. The bitmap is loaded from disk and disposed on every paint of the cell.
                g.DrawImage(Ico, CType(rf.X - 2 * VGAFactor(), Integer), CType(rf.Y - 2 * VGAFactor(), Integer))
                Ico.Dispose()
            End If

        End Sub ' Paint

        Protected Overridable Sub DrawBackground(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal rowNum As Integer, _
        ByVal backBrush As Brush)
            ' Draw Background
            Dim r As New Rectangle(bounds.Left - 2, bounds.Top - 2, bounds.Width + 4, bounds.Height + 4)
            g.FillRectangle(backBrush, r)

        End Sub

    End Class

#Region "RowColorFormat"
    ''' <summary>
    ''' Column style whose Paint picks a background from flag characters in the value or from the
    ''' row's selection state, then draws the text with its own StringFormat.
    ''' </summary>
    Public Class CustomSelectionColumn
        Inherits DataGridTextBoxColumn

        Private gridControl As DataGrid
        Private FormatBackground As Boolean
        Private SmallFont As Boolean

        ''' <summary>
        ''' FormatBackground turns on the flag-string mode; SmallFont applies only when that mode is
        ''' off.
        ''' </summary>
        Public Sub New(ByVal gridControl As DataGridEx, ByVal FormatBackground As Boolean, Optional ByVal SmallFont As Boolean = False)
            Me.gridControl = gridControl
            Me.FormatBackground = FormatBackground
            Me.SmallFont = SmallFont

        End Sub

        Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, _
        ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, _
        ByVal rowNum As Integer, _
        ByVal backBrush As System.Drawing.Brush, ByVal foreBrush As System.Drawing.Brush, ByVal alignToRight As Boolean)

            Dim o As Object = Me.PropertyDescriptor.GetValue(source.List(rowNum))
            Dim ColoredBackground As Color

            If Me.FormatBackground = True Then
                ' The value's text must start with four flag characters, tested in the order index
                ' 2, 3, 0, 1, and the first match wins. For 0110Note, index 2 is 1, giving Gray
                ' even though index 1 is also set. 0000Note gives White.
                If o.ToString()(2) = "1" Then
                    ColoredBackground = Drawing.Color.Gray
                ElseIf o.ToString()(3) = "1" Then
                    ColoredBackground = Drawing.Color.IndianRed
                ElseIf o.ToString()(0) = "1" Then
                    ColoredBackground = Drawing.Color.Yellow
                ElseIf o.ToString()(1) = "1" Then
                    ColoredBackground = Drawing.Color.SpringGreen
                Else
                    ColoredBackground = Drawing.Color.White
                End If

                ' This new brush replaces the grid's brush for this paint. When FormatBackground
                ' is off, ColoredBackground keeps its default value, which matches none of the
                ' gradient colors, so DrawBackground fills with the grid's brush.
                backBrush = New Drawing.SolidBrush(ColoredBackground)
            End If

            ' A selected row gets the grey gradient whatever its flags. The Blue argument has no
            ' effect, because DrawBackground tests selected before looking at the color.
            If Me.gridControl.IsSelected(rowNum) = True Then
                Me.DrawBackground(g, bounds, rowNum, backBrush, True, Drawing.Color.Blue)
            Else
                Me.DrawBackground(g, bounds, rowNum, backBrush, False, ColoredBackground)
            End If
            ' Only the brush created above is disposed; the grid's own brush is left alone.
            If Me.FormatBackground = True Then backBrush.Dispose()

            bounds.Inflate(-2, -2)

            Dim rf As New RectangleF(bounds.X, bounds.Y, bounds.Width, bounds.Height)

            If Me.FormatBackground = True Then
                ' Mid is 1-based, so the text starts after the four flag characters: 0110Note
                ' shows Note.
                g.DrawString(Mid(o.ToString(), 5), Me.gridControl.Font, foreBrush, rf, Me.StringFormat)
            Else
                If SmallFont Then
                    ' A 6-point font in the grid's font family, with the text moved down 4 px; it
                    ' is created and disposed on each paint.
                    Dim fnt As New Drawing.Font(Me.gridControl.Font.Name, 6, Drawing.FontStyle.Regular)

                    rf = New RectangleF(bounds.X, bounds.Y + 4, bounds.Width, bounds.Height)
                    g.DrawString(Me.FormatText(o), fnt, foreBrush, rf, Me.StringFormat)
                    fnt.Dispose()
                Else
                    g.DrawString(Me.FormatText(o), Me.gridControl.Font, foreBrush, rf, Me.StringFormat)
                End If
            End If
        End Sub

        Protected Overridable Overloads Sub DrawBackground(ByVal g As System.Drawing.Graphics, _
        ByVal bounds As System.Drawing.Rectangle, ByVal rowNum As Integer, _
        ByVal backBrush As System.Drawing.Brush, ByVal selected As Boolean, ByVal ColoredBackground As Drawing.Color)

            ' draw background depending on whether the row is selected or not
            Dim r As New Drawing.Rectangle(bounds.Left, bounds.Top, bounds.Width, bounds.Height)
            ' Each of the four flag colors maps to a gradient passed to GradientFill.Fill top to
            ' bottom. Any other color, White included, fills flat with backBrush.
            If selected Then
                GradientFill.Fill(g, r, Drawing.Color.Gray, Drawing.Color.LightGray, GradientFill.FillDirection.TopToBottom)
            Else
                If ColoredBackground = Drawing.Color.Gray Then
                    GradientFill.Fill(g, r, Drawing.Color.Silver, Drawing.Color.Gray, GradientFill.FillDirection.TopToBottom)
                ElseIf ColoredBackground = Drawing.Color.IndianRed Then
                    GradientFill.Fill(g, r, Drawing.Color.IndianRed, Drawing.Color.Red, GradientFill.FillDirection.TopToBottom)
                ElseIf ColoredBackground = Drawing.Color.Yellow Then
                    GradientFill.Fill(g, r, Drawing.Color.Gold, Drawing.Color.Yellow, GradientFill.FillDirection.TopToBottom)
                ElseIf ColoredBackground = Drawing.Color.SpringGreen Then
                    GradientFill.Fill(g, r, Drawing.Color.SpringGreen, Drawing.Color.Green, GradientFill.FillDirection.TopToBottom)
                Else
                    g.FillRectangle(backBrush, r)
                End If
            End If

        End Sub

        ''' <summary>
        ''' IFormattable is checked before IConvertible, so types that have both, such as DateTime
        ''' or Integer, use the column's Format string. A String, which is only IConvertible, uses
        ''' just FormatInfo.
        ''' </summary>
        Protected Overridable Function FormatText(ByVal cellData As Object) As String
            If (cellData Is Nothing) OrElse (cellData Is System.DBNull.Value) Then Return Me.NullText
            ' If the value implements IFormattable (like DateTime) then use format and the 
            ' formatting provider to display the value
            If TypeOf cellData Is IFormattable Then
                Return DirectCast(cellData, IFormattable).ToString(Me.Format, Me.FormatInfo)
            End If
            ' If the value implements IConvertible (int, decimal, etc.) then use the 
            ' formatting provider to display the value
            If TypeOf cellData Is IConvertible Then
                Return DirectCast(cellData, IConvertible).ToString(Me.FormatInfo)
            End If
            ' Otherwise, use the ToString()
            Return cellData.ToString()
        End Function

        ''' <summary>
        ''' Created on the first read of StringFormat and reused for every later paint of this
        ''' column.
        ''' </summary>
        Private _stringFormat As Drawing.StringFormat
        ' Return formatting attributes
        Public ReadOnly Property StringFormat() As Drawing.StringFormat
            Get
                If (_stringFormat Is Nothing) Then
                    _stringFormat = New Drawing.StringFormat()
                    ' Goes through the Alignment setter, whose getter now finds _stringFormat set,
                    ' so there is no recursion. A new StringFormat is already Near (Left), so
                    ' nothing changes and the grid is not invalidated.
                    Me.Alignment = HorizontalAlignment.Left
                End If

                Return _stringFormat
            End Get
        End Property

        ' Get/Set horizontal alignment of text
        Public Overridable Property Alignment() As HorizontalAlignment
            Get
                ' Maps Center to Center, Far to Right, and anything else to Left.
                Return CType(IIf(Me.StringFormat.Alignment = Drawing.StringAlignment.Center, HorizontalAlignment.Center, IIf(Me.StringFormat.Alignment = Drawing.StringAlignment.Far, HorizontalAlignment.Right, HorizontalAlignment.Left)), HorizontalAlignment)
            End Get
            Set(ByVal Value As HorizontalAlignment)
                If (Me.Alignment <> Value) Then
                    Me.StringFormat.Alignment = CType(IIf(Value = HorizontalAlignment.Center, Drawing.StringAlignment.Center, IIf(Value = HorizontalAlignment.Right, Drawing.StringAlignment.Far, Drawing.StringAlignment.Near)), Drawing.StringAlignment)
                    ' Repaints the grid only when the alignment actually changed, so the cells
                    ' redraw with the new StringFormat.
                    Me.gridControl.Invalidate()
                End If
            End Set
        End Property

    End Class
#End Region

End Class
End Namespace
