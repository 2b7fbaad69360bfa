Imports System.IO
Imports System.Text

''' <summary>
''' Reads a comma separated file into one table named "CSVData" and writes it back.
''' </summary>
Public Class CSVData

    Public TextQualifier As String = Chr(34)
    Public Separator As String = ","
    Public CSVDataSet As DataSet

    ''' <summary>
    ''' Fields are split at Separator outside TextQualifier pairs and lose their qualifiers; a
    ''' doubled qualifier inside a pair stands for one. The table has as many columns as the widest
    ''' row. The encoding follows the file's byte order mark.
    ''' </summary>
    Public Sub LoadCSV(ByVal path As String, ByVal hasHeader As Boolean)
        Dim text As String
        Using reader As New StreamReader(path, Encoding.UTF8, True)
            text = reader.ReadToEnd()
        End Using

        Dim rows As New List(Of List(Of String))
        Dim fields As New List(Of String)
        Dim field As New StringBuilder
        Dim quoted As Boolean = False
        Dim i As Integer = 0
        While i < text.Length
            Dim c As String = text.Substring(i, 1)
            If quoted Then
                If c = TextQualifier Then
                    If i + 1 < text.Length AndAlso text.Substring(i + 1, 1) = TextQualifier Then
                        field.Append(c)
                        i += 1
                    Else
                        quoted = False
                    End If
                Else
                    field.Append(c)
                End If
            ElseIf c = TextQualifier Then
                quoted = True
            ElseIf c = Separator Then
                fields.Add(field.ToString())
                field.Length = 0
            ElseIf c = vbCr OrElse c = vbLf Then
                If fields.Count > 0 OrElse field.Length > 0 Then
                    fields.Add(field.ToString())
                    rows.Add(fields)
                End If
                fields = New List(Of String)
                field.Length = 0
            Else
                field.Append(c)
            End If
            i += 1
        End While
        If fields.Count > 0 OrElse field.Length > 0 Then
            fields.Add(field.ToString())
            rows.Add(fields)
        End If

        Dim table As New DataTable("CSVData")
        Dim width As Integer = 0
        For Each row As List(Of String) In rows
            width = Math.Max(width, row.Count)
        Next
        For col As Integer = 0 To width - 1
            Dim name As String = "Column" & (col + 1).ToString()
            If hasHeader AndAlso col < rows(0).Count AndAlso rows(0)(col) <> "" Then name = rows(0)(col)
            table.Columns.Add(name)
        Next
        For r As Integer = If(hasHeader, 1, 0) To rows.Count - 1
            table.Rows.Add(rows(r).ToArray())
        Next

        CSVDataSet = New DataSet
        CSVDataSet.Tables.Add(table)
    End Sub

    ''' <summary>
    ''' Writes table 0 as UTF-16 with a byte order mark. A field holding the separator, the
    ''' qualifier or a line break is put between qualifiers.
    ''' </summary>
    Public Sub SaveAsCSV(ByVal path As String)
        Using writer As New StreamWriter(path, False, Encoding.Unicode)
            For Each row As DataRow In CSVDataSet.Tables(0).Rows
                If row.RowState = DataRowState.Deleted Then Continue For
                Dim fields As New List(Of String)
                For Each value As Object In row.ItemArray
                    Dim field As String = value.ToString()
                    If field.Contains(Separator) OrElse field.Contains(TextQualifier) OrElse field.Contains(vbCr) OrElse field.Contains(vbLf) Then
                        field = TextQualifier & field.Replace(TextQualifier, TextQualifier & TextQualifier) & TextQualifier
                    End If
                    fields.Add(field)
                Next
                writer.Write(String.Join(Separator, fields.ToArray()) & vbCrLf)
            Next
        End Using
    End Sub

End Class
