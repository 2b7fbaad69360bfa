Imports System.Data.SQLite
Imports System.Reflection
Imports PPC_GC_Tools

''' <summary>
''' What a person does in the program: clicking controls, answering dialogs, and the files the
''' program works on.
''' </summary>
Module Helpers

    Public Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Waits, while a modal dialog runs, for an open form whose type name contains typeName and
    ''' hands it to answer, which closes it.
    ''' </summary>
    Public Sub WhenShown(ByVal typeName As String, ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name.Contains(typeName) AndAlso f.Visible Then
                                           timer.Stop()
                                           answer(f)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' The texts a message box shows, and closes it with the given answer.
    ''' </summary>
    Public Function AnswerMessageBox(ByVal box As Form, ByVal result As DialogResult) As String
        Dim texts As String = box.Text
        For Each field As FieldInfo In box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
            If field.FieldType Is GetType(String) Then texts &= vbLf & CStr(field.GetValue(box))
        Next
        box.DialogResult = result
        Return texts
    End Function

    Public Function Setting(ByVal key As String, Optional ByVal value As String = Nothing) As String
        If value IsNot Nothing Then Return SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Save, key, value)
        Return SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, key, "emptykey")
    End Function

    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' A database made from the SQL file shipped with the program, filled by the statements given.
    ''' </summary>
    Public Function NewDatabase(ByVal file As String, ParamArray statements() As String) As String
        Using cn As New SQLiteConnection("Data Source = " & file)
            cn.Open()
            Dim sql As String = IO.File.ReadAllText(Path.Combine(Controls.Standard.getAppPath(), "caches.sql"))
            For Each statement As String In New String() {sql}.Concat(statements)
                Using cm As New SQLiteCommand(statement, cn)
                    cm.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return file
    End Function

    Public Function Query(ByVal file As String, ByVal sql As String) As Object
        Using cn As New SQLiteConnection("Data Source = " & file)
            cn.Open()
            Using cm As New SQLiteCommand(sql, cn)
                Return cm.ExecuteScalar()
            End Using
        End Using
    End Function

End Module

''' <summary>
''' Tests that open the field notes work on the user's field notes file, which each test sets
''' aside and puts back, and copy the notes on closing to a new folder of their own.
''' </summary>
Public MustInherit Class UserFieldNotesKept
    Implements IDisposable

    Protected ReadOnly visits As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "geocache_visits.txt")
    Private ReadOnly kept As String = visits & ".kept"

    Public Sub New()
        If IO.File.Exists(kept) Then IO.File.Delete(kept)
        If IO.File.Exists(visits) Then IO.File.Move(visits, kept)
        Setting("FNCopy", NewFolder())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If IO.File.Exists(visits) Then IO.File.Delete(visits)
        If IO.File.Exists(kept) Then IO.File.Move(kept, visits)
    End Sub

End Class
