Imports System.Runtime.InteropServices

Public Class PlaySound
    ' http://msdn.microsoft.com/en-us/library/aa908728.aspx

    Const SND_ASYNC As Integer = &H1 ' play asychronously
    ''' <summary>
    ''' With SND_ASYNC the call returns at once; SND_FILENAME makes szSound a file path.
    ''' </summary>
    Const SND_FILENAME As Integer = &H20000

    ' Win32 API calls necessary to play a sound
    Private Declare Function WCE_PlaySound Lib "CoreDll.dll" Alias "PlaySound" (ByVal szSound As String, ByVal hMod As IntPtr, ByVal flags As Integer) As _
      Integer ' returns 0 on failure, 1 on success

    Public Shared Sub PlaySoundFile(ByVal soundFile As String)
        WCE_PlaySound(soundFile, IntPtr.Zero, SND_ASYNC Or SND_FILENAME)
    End Sub

End Class
