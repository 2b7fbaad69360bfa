Imports System.Runtime.InteropServices

Namespace Controls
''' <summary>
''' Copies of strings in unmanaged memory, for native calls that keep a pointer.
''' </summary>
Public Class Memory

    Public Shared Function StringToHLocalUni(ByVal s As String) As IntPtr
        Return Marshal.StringToHGlobalUni(s)
    End Function

    Public Shared Sub FreeHLocal(ByVal hMem As IntPtr)
        Marshal.FreeHGlobal(hMem)
    End Sub

End Class
End Namespace
