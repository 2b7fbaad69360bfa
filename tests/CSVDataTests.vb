<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class CSVDataTests

    Private Function NewCSV() As PPC_GC_Tools.CSVData
        Dim csv As New PPC_GC_Tools.CSVData
        csv.TextQualifier = Chr(34)
        csv.Separator = ","
        Return csv
    End Function

    <Fact>
    Public Sub LoadSplitsOutsideQualifiersAndWidensToTheWidestRow()
        Dim file As String = Path.GetTempFileName()
        ' Written as UTF-16 with a byte order mark, which LoadCSV follows; the rows have 4 and 2
        ' fields, so the table is 4 columns wide, and the quoted comma stays inside one field.
        IO.File.WriteAllText(file, "GC1,2024-05-01T10:20Z,Found it,""nice, dry""" & vbCrLf & "GC2,x" & vbCrLf, Text.Encoding.Unicode)
        Dim csv As PPC_GC_Tools.CSVData = NewCSV()
        csv.LoadCSV(file, False)

        Dim table As DataTable = csv.CSVDataSet.Tables("CSVData")
        Assert.NotNull(table)
        Assert.Equal(4, table.Columns.Count)
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal("nice, dry", table.Rows(0)(3))
        Assert.Equal("x", table.Rows(1)(1))
    End Sub

    <Fact>
    Public Sub SaveWritesUnicodeThatLoadsBackTheSameRows()
        Dim file As String = Path.GetTempFileName()
        ' Written without an encoding, so as UTF-8 without a mark, the loader's default; each
        ' doubled quote stands for a single one.
        IO.File.WriteAllText(file, "GC1,2024-05-01T10:20Z,Found it,""say """"hi"""", then go""" & vbCrLf & "GC2,2024-05-02T11:00Z,Didn't find it,äöü" & vbCrLf)
        Dim csv As PPC_GC_Tools.CSVData = NewCSV()
        csv.LoadCSV(file, False)
        csv.SaveAsCSV(file)

        Dim bytes() As Byte = IO.File.ReadAllBytes(file)
        ' FF FE is the little-endian UTF-16 byte order mark that SaveAsCSV writes.
        Assert.Equal(&HFF, CInt(bytes(0)))
        Assert.Equal(&HFE, CInt(bytes(1)))

        Dim again As PPC_GC_Tools.CSVData = NewCSV()
        again.LoadCSV(file, False)
        Dim table As DataTable = again.CSVDataSet.Tables(0)
        Assert.Equal(2, table.Rows.Count)
        ' The field with quotes and a comma survives writing and reading back.
        Assert.Equal("say ""hi"", then go", table.Rows(0)(3))
        Assert.Equal("äöü", table.Rows(1)(3))
        Assert.Equal("Didn't find it", table.Rows(1)(2))
    End Sub

    <Fact>
    Public Sub HeaderRowNamesTheColumns()
        Dim file As String = Path.GetTempFileName()
        ' Line feeds alone also end rows; the first row names the columns and is not counted as
        ' data.
        IO.File.WriteAllText(file, "Code,Log" & vbLf & "GC1,a" & vbLf)
        Dim csv As PPC_GC_Tools.CSVData = NewCSV()
        csv.LoadCSV(file, True)
        Assert.Equal("Log", csv.CSVDataSet.Tables(0).Columns(1).ColumnName)
        Assert.Equal(1, csv.CSVDataSet.Tables(0).Rows.Count)
    End Sub

End Class
