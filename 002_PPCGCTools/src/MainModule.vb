' Shared helpers for a Windows CE app: registry string reads, language and file-attribute queries
' through Coredll, file-size formatting, and slicing of backslash-separated paths. Only
' readSprache keeps a result, storing it in Sprache for other code. Most path helpers run under On
' Error Resume Next, so failing string calls are skipped, and one whose loop finds no match
' returns Nothing.
Imports System.Runtime.InteropServices
Imports System.IO
Imports PPC_GC_Tools.Resources
Imports System.Data.SQLite

Module MainModule
    Public texX As TextBox
    Declare Function RegCloseKey Lib "Coredll" (ByVal hkey As Integer) As _
    Integer
    Declare Function RegOpenKeyEx Lib "Coredll" Alias "RegOpenKeyExW" (ByVal _
    hkey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal _
    samDesired As Integer, ByRef phkResult As Integer) As Integer
    Private Declare Function RegQueryValueEx Lib "Coredll" Alias "RegQueryValueExW" _
    (ByVal hKey As Integer, ByVal lpValueName As String, _
    ByVal lpReserved As Integer, ByRef lpType As Integer, _
    ByRef lpData As Byte, ByRef lpcbData As Integer) As Integer
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Public Const HKEY_CURRENT_USER As Integer = &H80000001
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002

    Declare Function GetUserDefaultLangID Lib "Coredll" () As Integer
    Declare Function GetFileAttributes Lib "Coredll" Alias "GetFileAttributesW" (ByVal lpFileName As String) As Integer
    Public Sprache
    Public Power
    Public dropfile
    Public Function GetRegKeyX(ByVal hkey As Integer, _
        ByVal nkey As String, ByVal subkey As String) As String

        Dim keyBytes(255) As Byte
        Dim key As Integer
        Dim value As String
        ' numRead carries the 256-byte buffer size in and the count of bytes written back out,
        ' which bounds the decode loop below.
        Dim numRead As Integer = 256
        RegOpenKeyEx(hkey, nkey, 0, 0, key)
        Dim type As Integer
        RegQueryValueEx(key, subkey, 0, type, keyBytes(0), numRead)
        value = ""
        Dim i As Integer = 0
        ' The buffer holds UTF-16 little-endian text: low byte first, so bytes 0x41, 0x00 become
        ' ChrW(0 * 256 + 65) = "A". Reading stops at the first null character or at the end of
        ' the bytes read.
        While (i * 2 + 1 < Math.Min(numRead, keyBytes.Length))
            If keyBytes(i * 2 + 1) = 0 And keyBytes(i * 2) = 0 Then Exit While
            value = value & ChrW(keyBytes(i * 2 + 1) * 256 + keyBytes(i * 2))
            i = i + 1
        End While
        GetRegKeyX = value
        RegCloseKey(key)
    End Function

    ''' <summary>
    ''' Returns the length as a rounded whole number with a unit: above 1000 bytes it divides by
    ''' 1024 for " K", and above 1000 of those by 1000 for " M". For example 5000 bytes gives 4.88,
    ''' shown "5 K"; 2,000,000 bytes gives 1953.1 then 1.95, shown "2 M".
    ''' </summary>
    Public Function fileLen(ByVal Dateiname As String) As String

        Dim fs As New FileStream(Dateiname, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)

        Dim dateilaenge As Double
        dateilaenge = br.BaseStream.Length 'Dateilänge ermitteln

        br.Close()

        Dim einheit As String = " B"
        If dateilaenge > 1000 Then
            dateilaenge = dateilaenge / 1024
            einheit = " K"
        End If
        If dateilaenge > 1000 Then
            dateilaenge = dateilaenge / 1000
            einheit = " M"
        End If

        Return CInt(dateilaenge).ToString() & einheit
    End Function

    ''' <summary>
    ''' Returns the last path component with any trailing backslash kept, because the scan starts
    ''' two characters from the end, e.g. "\a\b\" gives "b\". The root "\" comes back unchanged; a
    ''' path with no earlier backslash gives Nothing.
    ''' </summary>
    Public Function verz11(dateipfad As String) As String
        On Error Resume Next

        Dim Position

        If dateipfad = "\" Then
            verz11 = dateipfad
            Exit Function
        End If
        For Position = Len(dateipfad) - 2 To 1 Step -1
            If Mid(dateipfad, Position, 1) = "\" Then
                verz11 = Mid(dateipfad, Position + 1, Len(dateipfad) - Position)
                Exit Function

            End If
        Next Position


    End Function
    ''' <summary>
    ''' Appends a backslash unless the path already ends with one, so a name can be concatenated
    ''' directly.
    ''' </summary>
    Public Function dropVerz(pfad)
        If Not (Mid(CStr(pfad), Len(pfad)) = "\") Then
            Return pfad & "\"
        Else
            Return pfad
        End If
    End Function

    Public TL As New TreeList

    Sub readSprache()
        Dim Lang As Integer
        Lang = GetUserDefaultLangID()
        ' Only the low byte of the language ID is compared; 7 sets Sprache to 0, anything else 1.
        Lang = Lang And 255
        If Lang = 7 Then
            Sprache = 0
        Else
            Sprache = 1
        End If
    End Sub


    Sub mouse(ByVal strState)
        On Error Resume Next
        ' 11 selects the wait cursor; every other value restores the default.
        If strState = 11 Then
            Cursor.Current = Cursors.WaitCursor
        Else : Cursor.Current = Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' The backward loop never exits, so each earlier dot overwrites the result and the leftmost
    ''' dot wins, e.g. "a.b.txt" gives "b.txt". No dot gives Nothing.
    ''' </summary>
    Function datei3(ByVal dateipfad As String) As String
        On Error Resume Next
        Dim Position
        For Position = Len(dateipfad) - 1 To 1 Step -1
            If Mid(dateipfad, Position, 1) = "." Then

                datei3 = Mid(dateipfad, Position + 1, Len(dateipfad))

            End If
        Next Position
        If datei3 = " " Then datei3 = ""

    End Function

    Public Function DriveExist(ByVal verzeichnis) As Boolean

        On Error Resume Next
        Dim A

        A = GetFileAttributes(verzeichnis)
        ' True only when the attributes equal 272 exactly; any other value gives False.
        If A = 272 Then DriveExist = True : Exit Function
        DriveExist = False

    End Function

    ''' <summary>
    ''' Walking forward and overwriting, the rightmost backslash wins, e.g. "\dir\f.txt" gives
    ''' "f.txt"; the last character is never tested.
    ''' </summary>
    Function datei12(ByVal dateipfad)
        On Error Resume Next
        Dim Position
        For Position = 1 To Len(dateipfad) - 1
            If Mid(dateipfad, Position, 1) = "\" Then

                datei12 = Mid(dateipfad, Position + 1, Len(dateipfad))

            End If
        Next Position
        If datei12 = " " Then datei12 = ""

    End Function


    ''' <summary>
    ''' Drops the last character, then scans backward; each backslash sets the result to the prefix
    ''' before the next backslash, stopping at the second one. For "\a\b\c\" this gives "\a\b", then
    ''' "\a", which is returned.
    ''' </summary>
    Function verz10(dateipfad As String) As String
        On Error Resume Next

        Dim Position, Dot
        Dim ZV As Integer = 0


        dateipfad = Mid(dateipfad, 1, Len(dateipfad) - 1)


        For Position = Len(dateipfad) - 2 To 1 Step -1
            If Mid(dateipfad, Position, 1) = "\" Then

                ZV = ZV + 1

                Dot = InStr(Position + 1, dateipfad, "\")

                verz10 = Mid(dateipfad, 1, Dot - 1)
                If ZV = 2 Then Exit Function
            End If
        Next Position

    End Function


End Module
