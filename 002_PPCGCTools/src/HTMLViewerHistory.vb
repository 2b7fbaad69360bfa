' Keeps a browsing history as a dictionary from integer positions to strings, with a cursor key
' that starts at 1. Site reads or writes the entry at the cursor, and BackOrForward moves the
' cursor by a signed step. EndOfHistory and StartOfHistory report the cursor's place by comparing
' it with the entry count and with the fixed value 2.
Imports System
Imports System.Collections.Generic

Public Class HTMLViewerHistory
    Private history As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Cursor position; starting at 1 means the first Site assignment is stored under key 1.
    ''' </summary>
    Private key As Integer = 1

    Public Property Site() As String
        Get
            Dim returnvalue As String
            Try
                returnvalue = history(key).ToString
            Catch ex As Exception
                ' When the cursor has no entry, entry 0 is returned instead, or Nothing without one.
                history.TryGetValue(0, returnvalue)
            End Try
            Return returnvalue
        End Get
        Set(ByVal value As String)
            Try
                If Not history.ContainsKey(key) Then
                    history.Add(key, value)
                Else
                    ' An existing entry is replaced only when the new value differs, so setting
                    ' the same value again changes nothing.
                    If history(key).ToString <> value Then
                        history.Remove(key)
                        history.Add(key, value)
                    End If
                End If
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public WriteOnly Property BackOrForward() As Integer
        Set(ByVal Value As Integer)
            Try
                key = key + Value
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public ReadOnly Property EndOfHistory() As Boolean
        Get
            Try
                ' True when the cursor sits one past the entry count, e.g. entries at keys 1 to 3
                ' and a cursor of 4 give 3 = 4 - 1.
                If history.Count = key - 1 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception

            End Try
        End Get
    End Property

    Public ReadOnly Property StartOfHistory() As Boolean
        Get
            Try
                ' True only when the cursor is at 2, one step past the first stored position.
                If key = 2 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception

            End Try
        End Get
    End Property
End Class
