' Keeps a list of field notes (cache code, timestamp, log type and log text) in a comma-separated
' file in the user's personal folder, shows it in a grid and edits it through a text box, a combo
' box and a log text box. Load reads the file, copying a template from the application folder when
' it is missing, renames the four columns and binds the table to the grid through a BindingSource.
' Closing writes the same table back and copies the file to a folder read from settings. Picking a
' grid row fills the input fields, and clicking the grid marks that row in EditRow so that Save
' appends a new row and then removes the marked one. Menu items add notes for a chosen date from a
' SQLite database, show statistics, keep a running counter in a settings file and run clipboard
' commands on whichever control has focus.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Data.SQLite


Public Class frmFieldNotes

#Region "Declarations"
    ''' <summary>
    ''' strLogText is filled only through LogText and reaches tbLog when the GCCode setter or Load
    ''' runs; strWebbrowserUrl is read only by btAutoFind_Click.
    ''' </summary>
    Private strGCCode, strLogType, strLogText, strWebbrowserUrl As String
    ''' <summary>
    ''' Index of the table row that the next Save replaces; -1 means Save only appends. A grid click
    ''' sets it, and New, Delete all, the GCCode setter and a replacing Save reset it.
    ''' </summary>
    Private EditRow As Integer = -1
    ''' <summary>
    ''' Stays Nothing until Load has the loader's data set, so Closing and Load's error handler use
    ''' it to tell whether any data was loaded.
    ''' </summary>
    Private dataSet As DataSet = Nothing
    Private bindingSource As BindingSource = Nothing
    ''' <summary>
    ''' The same loader object reads the file in Load and writes it in Closing, with a double quote
    ''' as text qualifier and a comma as separator.
    ''' </summary>
    Private myCSV As CSVData = Nothing
#End Region

#Region "Properties"
    ''' <summary>
    ''' Besides storing the code, the setter copies the pending log text into tbLog and puts the
    ''' form back into add mode. Load reads the value, then sets it to an empty string, which runs
    ''' this setter a second time.
    ''' </summary>
    Public Property GCCode() As String
        Get
            Return strGCCode
        End Get
        Set(ByVal Value As String)
            strGCCode = Value

            Me.tbLog.Text = strLogText
            tbGCCode.Focus()
            EditRow = -1
            Me.btSave.Text = My.Resources.Strings.strSave2
        End Set
    End Property

    ''' <summary>
    ''' "Found" or an empty string selects the first log type entry and "DNF" the second; any other
    ''' value leaves the current selection as it is.
    ''' </summary>
    Public Property LogType() As String
        Get
            Return strLogType
        End Get
        Set(ByVal Value As String)
            strLogType = Value
            If strLogType = "Found" Or strLogType = "" Then
                cboLogType.SelectedIndex = 0
            ElseIf strLogType = "DNF" Then
                cboLogType.SelectedIndex = 1
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value only takes effect when the GCCode setter or Load copies it into tbLog.
    ''' </summary>
    WriteOnly Property LogText() As String
        Set(ByVal Value As String)
            strLogText = Value
        End Set
    End Property

#End Region

#Region " frmFieldNotes_Closing "
    ''' <summary>
    ''' Saves the grid's table back to the notes file and then copies that file to the folder stored
    ''' under the "FNCopy" setting. Nothing is saved when Load never produced a data set.
    ''' </summary>
    Private Sub frmFieldNotes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If dataSet Is Nothing Then Exit Sub
        ' Marks every remaining row as unchanged before the table is handed to the loader for
        ' writing.
        dataSet.Tables(0).AcceptChanges()
        bindingSource.EndEdit()
        ' The loader gets back the same data set the grid was editing, so what is written is
        ' exactly what the grid shows.
        myCSV.CSVDataSet = dataSet
        myCSV.SaveAsCSV(myDocuments() & "\geocache_visits.txt")

        Try
            ' True allows an existing copy to be overwritten; any failure of this copy, such as an
            ' unusable target folder, is swallowed and the form still closes.
            File.Copy(myDocuments() & "\geocache_visits.txt", SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, "FNCopy", "emptykey") & "\geocache_visits.txt", True)
        Catch ex As Exception
        End Try
    End Sub


#End Region

#Region " frmFieldNotes_Load "
    ''' <summary>
    ''' Loads the notes file, binds it to the grid with fixed column styles, and then fills the
    ''' input fields from the values passed in through the properties.
    ''' </summary>
    Private Sub frmFieldNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bFromTemplate As Boolean = False

        Try
            myCSV = New CSVData
            myCSV.TextQualifier = Chr(34)
            myCSV.Separator = ","

            ' Without an existing file the template is copied first and then loaded the same way.
            ' bFromTemplate makes sure the template's first row is dropped further down.
            If File.Exists(myDocuments() & "\geocache_visits.txt") = True Then
                myCSV.LoadCSV(myDocuments() & "\geocache_visits.txt", False)
            Else
                bFromTemplate = True
                File.Copy(Global.Controls.Standard.getAppPath() & "\geocache_visits.txt", myDocuments() & "\geocache_visits.txt")
                myCSV.LoadCSV(myDocuments() & "\geocache_visits.txt", False)
            End If

            bindingSource = New BindingSource
            dataSet = New DataSet
            ' The freshly created DataSet is replaced at once by the loader's own data set. From
            ' here on dataSet is no longer Nothing, so a later exception leaves the form open
            ' without a message.
            dataSet = myCSV.CSVDataSet

            ' Columns are renamed by position, so the file needs at least four columns; the names
            ' must match the MappingName values of the column styles below.
            dataSet.Tables(0).Columns(0).ColumnName = "GCCode"
            dataSet.Tables(0).Columns(1).ColumnName = "Date"
            dataSet.Tables(0).Columns(2).ColumnName = "LogType"
            dataSet.Tables(0).Columns(3).ColumnName = "Log"

            ' The table is bound by the name "CSVData", which must equal the table style's
            ' MappingName for the DataGrid to use the custom column styles.
            bindingSource.DataSource = dataSet.Tables("CSVData")

            dgFieldNotes.DataSource = bindingSource

            ' The first cell is selected only when at least one row is visible; setting
            ' CurrentCell on an empty grid is avoided.
            If dgFieldNotes.VisibleRowCount > 0 Then
                dgFieldNotes.CurrentCell = New DataGridCell(0, 0)
            End If

            dgFieldNotes.TableStyles.Clear()
            Dim mytable As New DataGridTableStyle
            mytable.MappingName = "CSVData"

            'create the first text box column.
            Dim codeCol As New System.Windows.Forms.DataGridTextBoxColumn
            codeCol.MappingName = "GCCode"
            codeCol.HeaderText = "GC Code"
            ' Widths are given for normal resolution and doubled by VGAFactor, so 60 becomes 120
            ' on a high-resolution screen.
            codeCol.Width = 60 * VGAFactor()
            mytable.GridColumnStyles.Add(codeCol)

            Dim dateCol As New System.Windows.Forms.DataGridTextBoxColumn
            dateCol.MappingName = "Date"
            ' A width of 1 keeps the Date column practically hidden but still mapped, so grid
            ' column indexes 0 to 3 keep matching the table columns that CurrentCellChanged reads.
            dateCol.Width = 1
            mytable.GridColumnStyles.Add(dateCol)

            Dim typeCol As New System.Windows.Forms.DataGridTextBoxColumn
            typeCol.MappingName = "LogType"
            typeCol.HeaderText = My.Resources.Strings.strLogType
            typeCol.Width = 60 * VGAFactor()
            mytable.GridColumnStyles.Add(typeCol)

            Dim logCol As New System.Windows.Forms.DataGridTextBoxColumn
            logCol.MappingName = "Log"
            logCol.HeaderText = "Log"
            logCol.Width = 70 * VGAFactor()
            mytable.GridColumnStyles.Add(logCol)

            'add the new DataGridTableStyle instance to the DataGridTable collection.
            dgFieldNotes.TableStyles.Add(mytable)

            ' Fills the input fields from the current row now that the styles are in place; the
            ' handler ignores its arguments, so Nothing is passed.
            dgFieldNotes_CurrentCellChanged(Nothing, Nothing)

            ' Drops the template's first row; if the template has no rows, RemoveAt throws and the
            ' error is ignored.
            If bFromTemplate = True Then
                Try
                    dataSet.Tables(0).Rows.RemoveAt(0)
                    bindingSource.EndEdit()
                Catch ex As Exception
                End Try
            End If

            ' Whatever the call above put into the fields is overwritten here by the defaults and
            ' the values passed in, so a caller's code and log text take priority.
            tbGCCode.Text = "GC"
            Me.tbLog.Text = strLogText
            If LogType = "DNF" Then
                cboLogType.SelectedIndex = 1
            End If

            ' Only a code longer than the bare prefix counts, for example "GC1A2B"; "GC" or
            ' shorter leaves just the prefix in the field.
            If GCCode.Length > 2 Then
                tbGCCode.Text = GCCode
            Else
                tbGCCode.Text = "GC"
            End If
            GCCode = ""

            tbGCCode.Focus()

        Catch ex As Exception
            ' A notes file that could not be copied or loaded leaves no data: that is told, and
            ' the form closes.
            If dataSet Is Nothing Then
                MessageBox.Show(ex.Message, My.Resources.Strings.strError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
            End If
        End Try
    End Sub

#End Region

#Region " dgFieldNotes_Click "

    ''' <summary>
    ''' A click on the grid marks the current row as the one Save will replace and relabels the
    ''' button accordingly.
    ''' </summary>
    Private Sub dgFieldNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFieldNotes.Click
        Try
            ' CurrentRowIndex is -1 when the grid has no current row, which Save treats the same
            ' as add mode.
            EditRow = dgFieldNotes.CurrentRowIndex  ' Set the flag
            btSave.Text = My.Resources.Strings.strChange
        Catch ex As Exception
            EditRow = -1
        End Try
    End Sub

#End Region

#Region " dgFieldNotes_CurrentCellChanged "

    ''' <summary>
    ''' Copies the current grid row into the input fields, reading grid columns 0, 2 and 3 and
    ''' skipping the hidden Date column. Any error, such as there being no current row, leaves the
    ''' fields unchanged from that point on.
    ''' </summary>
    Private Sub dgFieldNotes_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFieldNotes.CurrentCellChanged
        Try
            Dim rowPointer As DataGridCell
            rowPointer = dgFieldNotes.CurrentCell

            tbGCCode.Text = dgFieldNotes.Item(rowPointer.RowNumber, 0)
            ' The stored log type text must match a combo entry to be selected. A selection equal
            ' to an empty string falls back to "Found it".
            cboLogType.SelectedItem = dgFieldNotes.Item(rowPointer.RowNumber, 2)
            If cboLogType.SelectedItem = "" Then cboLogType.SelectedItem = "Found it"
            tbLog.Text = dgFieldNotes.Item(rowPointer.RowNumber, 3)
            ' A log holding only whitespace, such as the single space Save stores for an empty
            ' log, is shown as an empty box.
            If tbLog.Text.Trim = "" Then tbLog.Text = ""

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "VGAFactor Returns to get the Ratio between Normal and VGA Width"
    ''' <summary>
    ''' Returns 2 when the form's current auto-scale height is above 96 (for example 192 on a
    ''' high-resolution screen) and 1 otherwise. Load uses it as a multiplier for grid column
    ''' widths.
    ''' </summary>
    Public Function VGAFactor() As Integer
        If Me.CurrentAutoScaleDimensions.Height > 96 Then
            Return 2
        End If
        Return 1
    End Function
#End Region

#Region "btDelete_Click Deletes the selected line"
    ''' <summary>
    ''' After confirmation, removes the table row at the grid's current row index. Errors, for
    ''' example when no row is selected, are ignored. The change reaches the file only when the form
    ''' closes.
    ''' </summary>
    Private Sub btDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelete.Click
        Try
            If MessageBox.Show(My.Resources.Strings.strAreYouSure, My.Resources.Strings.strDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                dataSet.Tables(0).Rows.RemoveAt(dgFieldNotes.CurrentRowIndex)
                bindingSource.EndEdit()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "miDeleteAll_Click Deletes all lines"
    ''' <summary>
    ''' Empties the table after confirmation and returns the form to add mode; the file is rewritten
    ''' only on closing.
    ''' </summary>
    Private Sub miDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miDeleteAll.Click
        Try
            If MessageBox.Show(My.Resources.Strings.strAreYouSure, My.Resources.Strings.strDelete, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                dataSet.Tables(0).Rows.Clear()
                bindingSource.EndEdit()
                tbGCCode.Focus()
                EditRow = -1
                btSave.Text = My.Resources.Strings.strSave2
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Editing or Adding"
    ''' <summary>
    ''' Always builds a new row from the input fields and appends it. Rows with too-short codes are
    ''' then pruned, and in edit mode the row marked by EditRow is removed.
    ''' </summary>
    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click

        ' The timestamp is the moment of saving, in UTC, so editing an entry also replaces its
        ' original time.
        Dim utcTime As DateTime = DateTime.UtcNow
        Dim newRow As DataRow

        newRow = dataSet.Tables(0).NewRow()

        ' An empty code becomes "GC", which the pruning loop below removes as too short, so saving
        ' without a code leaves no new row.
        If tbGCCode.Text = "" Then tbGCCode.Text = "GC"

        Dim logText As String = tbLog.Text
        ' An empty log is stored as a single space. Line breaks become spaces and commas are
        ' removed so the text cannot contain the file's separator, for example "Nice hide, thanks"
        ' becomes "Nice hide thanks".
        If logText = "" Then logText = " "
        logText = Replace(logText, vbCrLf, " ")
        logText = Replace(logText, ",", "")

        ' Codes are stored in upper case, so "gc12ab" becomes "GC12AB".
        newRow(0) = tbGCCode.Text.ToUpper()
        ' T and Z are not format specifiers, so they appear literally: year-month-day, a T,
        ' 24-hour hours and minutes, then a Z.
        newRow(1) = String.Format("{0:yyyy-MM-ddTHH:mmZ}", utcTime)
        newRow(2) = cboLogType.SelectedItem.ToString()
        newRow(3) = logText

        dataSet.Tables(0).Rows.Add(newRow)

        ' Walks backward so that removing a row does not shift the rows still to be visited. Every
        ' row whose code has fewer than three characters is removed, including rows that were
        ' already in the file.
        For index As Integer = dataSet.Tables(0).Rows.Count - 1 To 0 Step -1
            Dim currentRow As DataRow = dataSet.Tables(0).Rows(index)

            If Len(currentRow(0).ToString()) < 3 Then
                dataSet.Tables(0).Rows.Remove(currentRow)
            End If
        Next

        Try
            ' An edit is an append followed by removal of the clicked row, so the changed entry
            ' always ends up at the bottom of the list. With EditRow at -1 the new row is simply
            ' kept. After an edit the next Save adds again.
            If EditRow <> -1 Then
                dataSet.Tables(0).Rows.RemoveAt(EditRow)
                bindingSource.EndEdit()
                EditRow = -1
                btSave.Text = My.Resources.Strings.strSave2
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "MyDocuments"
    ''' <summary>
    ''' Every path of the notes file is built from the Personal special folder returned here.
    ''' </summary>
    Private Function myDocuments() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.Personal).ToString()
    End Function

#End Region

#Region "btNew_Click"
    ''' <summary>
    ''' Resets the input fields to an empty "GC" entry with the first log type and returns to add
    ''' mode.
    ''' </summary>
    Private Sub btNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNew.Click
        tbGCCode.Text = "GC"
        cboLogType.SelectedIndex = 0
        tbLog.Text = ""
        tbGCCode.Focus()
        EditRow = -1
        btSave.Text = My.Resources.Strings.strSave2
    End Sub
#End Region

#Region "btAutoFind_Click"
    ''' <summary>
    ''' When strWebbrowserUrl is a file URL, reads that local page and takes the first word that
    ''' directly follows "GC" at a word boundary. A page containing "GC1A2B " fills the field with
    ''' "GC1A2B". If nothing matches, Captures(0) throws and the field stays as it was.
    ''' </summary>
    Private Sub btAutoFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim sURL As String = strWebbrowserUrl
            ' If the url starts with file:/// get the code out of the local .html-file
            If (sURL.StartsWith("file:///")) Then
                sURL = sURL.Replace("file://", "")
                sURL = sURL.Replace("/", "\")
                Dim objReader As New System.IO.StreamReader(sURL)
                Dim s As String = objReader.ReadToEnd()
                objReader.Close()

                ' The lookbehind keeps "GC" out of the match, and IgnoreCase also accepts "gc".
                ' The prefix is added back in upper case below.
                Dim regex As New Regex("(?<=\bGC)\w+\b", RegexOptions.IgnoreCase Or RegexOptions.Compiled Or RegexOptions.IgnorePatternWhitespace Or RegexOptions.CultureInvariant)
                Dim match As Match = regex.Match(s)


                Me.tbGCCode.Text = "GC" + (match.Captures(0)).ToString()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Cut - Copy - Paste"
    ''' <summary>
    ''' The focused control comes from the ActiveControl property below. A failed CType throws and
    ''' leaves that variable Nothing, so the TypeOf checks pick whichever cast worked. Text boxes
    ''' cut only the selection; combo boxes cut their whole text.
    ''' </summary>
    Private Sub miCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCut.Click
        Dim ActiveComboboxName As ComboBox
        Dim ActiveTextboxName As TextBox

        Try
            ActiveTextboxName = CType(Me.ActiveControl, TextBox)
        Catch ex As Exception
        End Try

        Try
            ActiveComboboxName = CType(Me.ActiveControl, ComboBox)
        Catch ex As Exception
        End Try

        If TypeOf ActiveTextboxName Is TextBox Then
            If ActiveTextboxName.SelectionLength > 0 Then
                Clipboard.SetDataObject((ActiveTextboxName.SelectedText))
                ActiveTextboxName.SelectedText = ""
            End If
        ElseIf TypeOf ActiveComboboxName Is ComboBox Then
            Clipboard.SetDataObject(ActiveComboboxName.Text)
            ActiveComboboxName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Uses the same focused-control lookup as cut. Nothing reaches the clipboard when a text box
    ''' has no selection or a combo box is empty.
    ''' </summary>
    Private Sub Copy(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ActiveTextboxName As TextBox
        Dim ActiveComboboxName As ComboBox
        Dim copytext As String

        Try
            ActiveTextboxName = CType(Me.ActiveControl, TextBox)
        Catch
        End Try

        Try
            ActiveComboboxName = CType(Me.ActiveControl, ComboBox)
        Catch
        End Try

        If TypeOf ActiveTextboxName Is TextBox Then
            If ActiveTextboxName.SelectionLength > 0 Then
                copytext = ActiveTextboxName.SelectedText
                Clipboard.SetDataObject(copytext)
            End If
        ElseIf TypeOf ActiveComboboxName Is ComboBox Then
            If ActiveComboboxName.Text <> "" Then
                copytext = ActiveComboboxName.Text
                Clipboard.SetDataObject(copytext)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In a text box, the selection is deleted first and the clipboard text is then inserted at the
    ''' caret by rebuilding Text. With "GC", the caret at 2 and "12AB" on the clipboard, the result
    ''' is "GC12AB". A combo box gets its whole text replaced.
    ''' </summary>
    Private Sub Paste(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ActiveTextboxName As TextBox
        Dim ActiveComboboxName As ComboBox
        Dim position As Short
        Dim currenttext As String
        Dim insertioncode As String
        Dim newtext As String

        Try
            ActiveTextboxName = CType(Me.ActiveControl, TextBox)
        Catch
        End Try

        Try
            ActiveComboboxName = CType(Me.ActiveControl, ComboBox)
        Catch
        End Try

        If TypeOf ActiveTextboxName Is TextBox Then
            If ActiveTextboxName.SelectedText <> "" Then
                ActiveTextboxName.SelectedText = ""
            End If
            position = ActiveTextboxName.SelectionStart
            currenttext = ActiveTextboxName.Text
            ' Both the data object and its text form are checked for Nothing, so a clipboard
            ' without text changes nothing.
            If Not System.Windows.Forms.Clipboard.GetDataObject Is Nothing AndAlso Not System.Windows.Forms.Clipboard.GetDataObject.GetData(DataFormats.Text) Is Nothing Then
                insertioncode = System.Windows.Forms.Clipboard.GetDataObject.GetData(DataFormats.Text).ToString
                newtext = currenttext.Insert(position, insertioncode)
                ActiveTextboxName.Text = newtext
            End If
        ElseIf TypeOf ActiveComboboxName Is ComboBox Then
            If Not System.Windows.Forms.Clipboard.GetDataObject Is Nothing AndAlso Not System.Windows.Forms.Clipboard.GetDataObject.GetData(DataFormats.Text) Is Nothing Then
                insertioncode = System.Windows.Forms.Clipboard.GetDataObject.GetData(DataFormats.Text).ToString
                ActiveComboboxName.Text = insertioncode
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects all text in a focused text box; for a combo box it shows a message instead.
    ''' </summary>
    Private Sub miSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSelectAll.Click

        Dim ActiveTextboxName As TextBox
        Dim ActiveComboboxName As ComboBox


        Try
            ActiveTextboxName = CType(Me.ActiveControl, TextBox)
        Catch
        End Try

        Try
            ActiveComboboxName = CType(Me.ActiveControl, ComboBox)
        Catch ex As Exception
        End Try

        If TypeOf ActiveTextboxName Is TextBox Then
            ActiveTextboxName.SelectAll()

        ElseIf TypeOf ActiveComboboxName Is ComboBox Then
            System.Windows.Forms.MessageBox.Show(My.Resources.Strings.strNotWorkingWithCombobox, My.Resources.Strings.strError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub miPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPaste.Click
        Paste(sender, e)
    End Sub

    Private Sub miCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCopy.Click
        Copy(sender, e)
    End Sub

    ''' <summary>
    ''' Finds focus by walking the control tree rather than relying on a stored value; the setter
    ''' only calls Focus when the control does not already have it.
    ''' </summary>
    Public Overridable Property ActiveControl() As Control
        Get
            Return GetFocusedControl(Me)
        End Get
        Set(ByVal value As Control)
            If Not value.Focused Then
                value.Focus()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Depth-first search that returns the parent when it is focused, otherwise the first focused
    ''' control found in the children's subtrees, in collection order, or Nothing when none has
    ''' focus.
    ''' </summary>
    Private Function GetFocusedControl(ByVal parent As Control) As Control
        If parent.Focused Then
            Return parent
        End If

        For Each control1 As Control In parent.Controls
            Dim child As Control = GetFocusedControl(control1)
            If child IsNot Nothing Then
                Return child
            End If
        Next

        Return Nothing
    End Function

#End Region

#Region "miClose"
    Private Sub miClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miClose.Click
        Me.Close()
    End Sub
#End Region

#Region "Statistics"
    ''' <summary>
    ''' Counts all rows, the "Found it" rows and the "Didn't find it" rows. The first and last find
    ''' are the first and last "Found it" rows in table order, not the earliest and latest by time.
    ''' </summary>
    Private Sub miStatistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miStatistics.Click

        Dim iAnzahl, iAnzahlFound As Int32
        Dim iAnzahlDNF As Int32 = 0
        Dim bFirstFound As Boolean = False
        Dim dFirstFound As DateTime = #1/1/1900 1:00:00 AM#
        Dim dLastFound As DateTime = #1/1/1900 1:00:00 AM#
        Dim iAverageSpan As Int64 = 0
        Dim iAverageSpanNew As Int64 = 0
        Dim sText As String = ""

        Try

            For index As Integer = 0 To dataSet.Tables(0).Rows.Count - 1
                Dim thisRow As DataRow = dataSet.Tables(0).Rows(index)

                iAnzahl += 1

                If thisRow(2).ToString() = "Found it" Then
                    iAnzahlFound = iAnzahlFound + 1
                    If bFirstFound = False Then
                        ' The stored text is converted to DateTime implicitly. A value that cannot
                        ' be converted throws, and the catch then suppresses the whole statistics
                        ' box.
                        dFirstFound = thisRow(1).ToString()
                        bFirstFound = True
                    End If

                    dLastFound = thisRow(1).ToString()

                ElseIf thisRow(2).ToString() = "Didn't find it" Then
                    iAnzahlDNF = iAnzahlDNF + 1
                End If

            Next

            ' The 1900 start value shows that no find was seen. The span and average appear only
            ' when two finds with different times exist.
            If dFirstFound <> #1/1/1900 1:00:00 AM# And dLastFound <> #1/1/1900 1:00:00 AM# _
                And dFirstFound <> dLastFound Then

                iAverageSpan = DateDiff(DateInterval.Minute, dFirstFound, dLastFound)
                ' The total minutes between the first and last find are divided by the number of
                ' intervals between the finds and rounded. For example, 600 minutes over 4 finds
                ' (3 intervals) gives 200.
                iAverageSpanNew = iAverageSpan / (iAnzahlFound - 1)

                ' sText stays empty unless the span was computed, so the message shows only the
                ' counts in that case.
                sText = vbCrLf + My.Resources.Strings.strFirstFound + vbCrLf + dFirstFound.ToString + vbCrLf
                sText = sText + My.Resources.Strings.strLastFound + vbCrLf + dLastFound.ToString + vbCrLf
                sText = sText + My.Resources.Strings.strAverageTimeBetweenFounds + " " + iAverageSpanNew.ToString() + " " + My.Resources.Strings.strMinutes + vbCrLf
            End If

            MessageBox.Show(My.Resources.Strings.strNoOfLogs + " " + iAnzahl.ToString + vbCrLf + _
                My.Resources.Strings.strFounds + " " + iAnzahlFound.ToString() + vbCrLf + _
                My.Resources.Strings.strDNFs + " " + iAnzahlDNF.ToString() + sText, My.Resources.Strings.strFieldNotesStatistics, MessageBoxButtons.OK, MessageBoxIcon.None, MessageBoxDefaultButton.Button1)

        Catch ex As Exception
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Resizing the form recomputes the panel size, just as a change of the input panel does.
    ''' </summary>
    Private Sub frmFieldNotes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        SetPanelSize()
    End Sub

    Private Sub InputPanel1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputPanel1.EnabledChanged
        SetPanelSize()
    End Sub

    ''' <summary>
    ''' Makes HintergrundPanel1 fill the client area, minus the input panel's height while that
    ''' panel is enabled. A client height of 268 with an 80-pixel input panel gives 188.
    ''' </summary>
    Private Sub SetPanelSize()
        HintergrundPanel1.Height = Me.ClientRectangle.Height
        HintergrundPanel1.Width = Me.ClientRectangle.Width
        If InputPanel1.Enabled Then
            HintergrundPanel1.Height -= InputPanel1.Bounds.Height
        Else
            HintergrundPanel1.Height = Me.ClientRectangle.Height
        End If
    End Sub

#Region " Create Field Notes for Date "

    ''' <summary>
    ''' Asks for a date, reads from CachesAll every cache found or not found on that date, and
    ''' appends one note per cache with its log text from GetLogText. Short-code rows are then
    ''' pruned as in Save.
    ''' </summary>
    Private Sub miCreateFNForDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCreateFNForDate.Click

        Dim strGC As String
        Dim dFound As DateTime
        Dim cnExplorer As New SQLiteConnection
        Dim newRow As DataRow
        Dim dFoundLogDateTime As DateTime
        Dim cmExplorer As New SQLiteCommand
        Dim target As SQLiteDataReader
        Dim strLogType As String
        Dim strLogText As String
        Dim iKnt As Integer


        Try
            frmGetDate.ShowDialog()

            dFound = frmGetDate.SelectedDate

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Application.DoEvents()

            cnExplorer = New SQLiteConnection(frmMain.GetConnectionString())

            cmExplorer = New SQLiteCommand("Select Code, FoundByMeDate, DNF, Found, UserNote From CachesAll WHERE FoundByMeDate = @date OR DNFDate = @date", cnExplorer)
            ' The date is passed as "yyyy-MM-dd" text, so a row matches only when its
            ' FoundByMeDate or DNFDate holds that same text.
            cmExplorer.Parameters.AddWithValue("@date", dFound.ToString("yyyy-MM-dd"))

            cnExplorer.Open()

            target = cmExplorer.ExecuteReader()

            If target.HasRows Then
                While target.Read()

                    strGC = target("Code").ToString
                    ' Every note created here gets 13:00 on the chosen day. It is formatted like
                    ' Save's timestamp but taken from the chosen date rather than the current UTC
                    ' time.
                    dFoundLogDateTime = dFound.Date.AddHours(13)
                    ' A Found value of 1 gives "Found it" and anything else "Didn't find it", the
                    ' same strings the statistics count.
                    strLogType = CStr(IIf(target("Found") = 1, "Found it", "Didn't find it"))
                    strLogText = GetLogText(target("Code"))

                    newRow = dataSet.Tables(0).NewRow()

                    ' Same cleanup as in Save: a single space for an empty log, line breaks turned
                    ' into spaces, commas removed.
                    If strLogText = "" Then strLogText = " "
                    strLogText = Replace(strLogText, vbCrLf, " ")
                    strLogText = Replace(strLogText, ",", "")

                    newRow(0) = strGC
                    newRow(1) = String.Format("{0:yyyy-MM-ddTHH:mmZ}", dFoundLogDateTime)
                    newRow(2) = strLogType
                    newRow(3) = strLogText

                    dataSet.Tables(0).Rows.Add(newRow)

                    ' Lets the interface process pending events between rows while the wait cursor
                    ' is shown.
                    Application.DoEvents()

                End While
                For iKnt = dataSet.Tables(0).Rows.Count - 1 To 0 Step -1
                    Dim currentRow As DataRow = dataSet.Tables(0).Rows(iKnt)

                    If Len(currentRow(0).ToString()) < 3 Then
                        dataSet.Tables(0).Rows.Remove(currentRow)
                    End If

                    Application.DoEvents()

                Next
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Resources.Strings.strError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        Finally
            ' EndEdit and closing the connection run whether or not the query failed, and their
            ' own errors are ignored; the cursor is always reset afterwards.
            Try
                bindingSource.EndEdit()

                cnExplorer.Close()
            Catch ex As Exception
            End Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reads the cache's UserNote from CacheMemo and returns the part after the "$~" marker. A note
    ''' beginning with the marker is returned with every marker removed. With the marker later on,
    ''' the note is split there, so "abc$~def" becomes "abc|def" and returns "def". A note without
    ''' the marker leaves slot 1 empty and returns "". The code "ERROR" skips the query.
    ''' </summary>
    Private Function GetLogText(ByVal Code As String) As String

        Dim sTextarray(1) As String
        Dim cnExplorer As SQLiteConnection
        Dim cmExplorer As SQLiteCommand
        Dim strCode As String = "", strUserNote As String
        Dim bOK As Boolean = False

        Try

            sTextarray(0) = ""
            sTextarray(1) = ""

            Select Case Code
                Case "ERROR"
                Case Else
                    cnExplorer = New SQLiteConnection(frmMain.GetConnectionString())
                    cmExplorer = New SQLiteCommand("SELECT UserNote FROM CacheMemo WHERE Code = @code", cnExplorer)
                    cmExplorer.Parameters.AddWithValue("@code", Code)
                    cnExplorer.Open()
                    ' When no row exists, ExecuteScalar returns Nothing and ToString throws, so
                    ' the catch returns "".
                    strUserNote = cmExplorer.ExecuteScalar().ToString
                    cnExplorer.Close()

                    'Get Own Note
                    If strUserNote.Trim.StartsWith("$~") Then
                        sTextarray(1) = Replace(strUserNote, "$~", "")
                    ElseIf strUserNote.Trim <> "" And strUserNote.IndexOf("$~") > 0 Then
                        strUserNote = Replace(strUserNote, "$~", "|")
                        sTextarray = strUserNote.Split("|"c)
                    ElseIf strUserNote.Trim <> "" Then
                        sTextarray(0) = strUserNote
                    End If

            End Select

            Return sTextarray(1)

        Catch ex As Exception
            Return ""
        Finally
            ' cnExplorer is still Nothing when the code was "ERROR", hence the check before
            ' closing.
            If cnExplorer IsNot Nothing Then cnExplorer.Close()
        End Try
    End Function

#End Region

#Region " Insert date and time stamp "

    ''' <summary>
    ''' Appends the local time in the short date and time pattern, directly after the existing text.
    ''' </summary>
    Private Sub miInsertDateAndTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miInsertDateAndTime.Click
        tbLog.Text = tbLog.Text + String.Format("{0:g}", Now)
    End Sub

    ''' <summary>
    ''' Appends "#" and the counter; reading the counter also advances the stored value by one.
    ''' </summary>
    Private Sub miInsertCacheCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miInsertCacheCount.Click
        tbLog.Text = tbLog.Text + "#" + GetCacheCount()
    End Sub

#End Region

#Region "GetCacheNumber"
    ''' <summary>
    ''' Overwrites the counter file (False means no append) with the number as plain text; errors
    ''' are shown in a message box.
    ''' </summary>
    Private Sub SetCacheCount(ByVal CacheCount As Integer)
        Try
            Dim sw As New StreamWriter(Global.Controls.Standard.getAppPath() + "\settings\CacheCount.txt", False)
            sw.Write(CacheCount.ToString)
            sw.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Resources.Strings.strError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored number and writes that number plus one, so each call uses up one value. A
    ''' stored 7 returns "7" and leaves 8 in the file. Without a file it writes 2 and returns "1".
    ''' Unreadable content shows an error and returns Nothing, which concatenates as an empty
    ''' string.
    ''' </summary>
    Private Function GetCacheCount() As String
        If File.Exists(Global.Controls.Standard.getAppPath() + "\settings\CacheCount.txt") = True Then
            Try
                Dim counterReader As StreamReader = New StreamReader(Global.Controls.Standard.getAppPath() + "\settings\CacheCount.txt")
                Dim strCounter As String = counterReader.ReadToEnd()
                counterReader.Close()
                Dim iCounter As Integer = CInt(strCounter)
                SetCacheCount(iCounter + 1)
                Return iCounter.ToString()
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Resources.Strings.strError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End Try
        Else
            SetCacheCount(2)
            Return "1"
        End If
        Return Nothing
    End Function

    Private Sub miCacheCountAndDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miCacheCountAndDate.Click
        ' Gets one counter value and the current local time, as in the two menu items above.
        tbLog.Text = tbLog.Text + "#" + GetCacheCount() + " - " + String.Format("{0:g}", Now)
    End Sub

#End Region

#Region "Set new cache count"

    ''' <summary>
    ''' Sets the number that the next GetCacheCount call returns. Non-numeric input is rejected and
    ''' a negative number is made positive, so "-5" stores 5. CInt rounds fractions, so "3.7" stores
    ''' 4.
    ''' </summary>
    Private Sub miSetCacheCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miSetCacheCount.Click
        Dim strCacheCount As String = InputBox(My.Resources.Strings.strEnterNextNumber, Replace(My.Resources.Strings.strEnterNextNumber, ":", ""))
        strCacheCount = strCacheCount.Trim

        If IsNumeric(strCacheCount) = False Then
            MessageBox.Show(My.Resources.Strings.strInvalidInput, My.Resources.Strings.strError, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        If CDbl(strCacheCount) < 0 Then strCacheCount = (CDbl(strCacheCount) * -1).ToString

        SetCacheCount(CInt(strCacheCount))

    End Sub
#End Region

End Class
