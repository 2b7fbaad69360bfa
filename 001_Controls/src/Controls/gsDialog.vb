' Holds the settings for a native file open or save dialog, plus the OPENFILENAME layout handed as
' a pointer to the two gsgetfile.dll entry points. Each string member of OPENFILENAME is a
' StringPtr wrapping unmanaged memory, which the structure's Dispose frees. A filled structure
' therefore needs disposing once the native call returns. The owner window handle is fixed at
' construction.
Imports System.Runtime.InteropServices

Namespace Controls

    Public Class gsDialog
        Private Owner As IntPtr
        Public Filter As String		  ' Champ TYPE=
        Public FileName As String     ' Retour Fichier sélectionné
        Public InitialDir As String   ' Chemin d'accès par défaut
        Public Title As String		  ' Entête de la fenêtre
        Public lLastFolder As String 'dernier chemin utilisé
        Private LastSaveFolder As String = "\"
        Private LastOpenFolder As String = "\"


        Private Const regKeyRoot As String = "HKEY_CURRENT_USER\\Software\\gsDotNet\\"

        ''' <summary>
        ''' Both take the address of an OPENFILENAME block in unmanaged memory rather than the
        ''' structure itself, and return a Byte result.
        ''' </summary>
        Public Declare Function gsGetOpenFileName Lib "gsgetfile.dll" (ByVal ofn As IntPtr) As Byte
        Public Declare Function gsGetSaveFileName Lib "gsgetfile.dll" (ByVal ofn As IntPtr) As Byte

        ''' <summary>
        ''' Returns the public lLastFolder field, which callers can also write directly.
        ''' </summary>
        ReadOnly Property LastFolder() As String
            Get
                Return lLastFolder
            End Get
        End Property

        Public Sub New(ByVal OwnerHnd As IntPtr)
            Owner = OwnerHnd

        End Sub

        ''' <summary>
        ''' Wraps one pointer to a Unicode string allocated through Memory.StringToHLocalUni, and
        ''' ToString reads it back with Marshal.PtrToStringUni. Copies of the structure share that
        ''' pointer, so Free must run once per allocation.
        ''' </summary>
        Public Structure StringPtr
            Private szString As IntPtr

            Public Sub New(ByVal s As String)
                szString = Memory.StringToHLocalUni(s)
            End Sub 'New
            Public Overrides Function ToString() As String
                Return Marshal.PtrToStringUni(szString)
            End Function

            Public Sub Free()
                Memory.FreeHLocal(szString)
            End Sub
        End Structure

        ''' <summary>
        ''' Structure members use sequential layout by default, so field order here is the order of
        ''' the memory block, with each StringPtr taking one pointer.
        ''' </summary>
        Public Structure OPENFILENAME
            Implements IDisposable
            ' Champs de structures

            Public lStructSize As Int32
            Public hwndOwner As IntPtr
            Public hInstance As Int32
            Public lpstrFilter As StringPtr
            Public lpstrCustomFilter As StringPtr
            Public nMaxCustFilter As Int32
            Public nFilterIndex As Int32
            Public lpstrFile As StringPtr
            Public nMaxFile As Int32
            Public lpstrFileTitle As StringPtr
            Public nMaxFileTitle As Int32
            Public lpstrInitialDir As StringPtr
            Public lpstrTitle As StringPtr
            Public flags As Int32
            Public nFileOffset As Short
            Public nFileExtension As Short
            Public lpstrDefExt As StringPtr
            Public lCustData As Int32
            Public lpfnHook As Int32
            Public lpTemplateName As StringPtr

            Public Sub Dispose() Implements System.IDisposable.Dispose
                ' Errors are ignored so that one failing Free does not stop the remaining strings
                ' from being freed.
                On Error Resume Next
                lpstrFilter.Free()
                lpstrCustomFilter.Free()
                lpstrFile.Free()
                lpstrFileTitle.Free()
                lpstrInitialDir.Free()
                lpstrTitle.Free()
                lpstrDefExt.Free()
                lpTemplateName.Free()
            End Sub
        End Structure 'OPENFILENAME


    End Class
End Namespace
