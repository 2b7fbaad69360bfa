' Presents FolderBrowserForm through the CommonDialog interface by forwarding every member to one
' form created in the constructor. ShowDialog and RunDialog both show that form; RunDialog ignores
' the owner handle and reports success only for OK. SelectedPath reads and writes the form's
' value, so set it before showing and read it afterwards.
Namespace Controls
    ''' <summary>
    ''' Use this class to browse for files or folders.
    ''' </summary>
    Public Class FolderBrowserDialog

        Inherits System.Windows.Forms.CommonDialog

        Private m_dialog As FolderBrowserForm

        Public Sub New()

            m_dialog = New FolderBrowserForm()

        End Sub

        Public Overloads Function ShowDialog() As System.Windows.Forms.DialogResult

            Return m_dialog.ShowDialog()

        End Function

        Public Overrides Sub Reset()

            m_dialog.Reset()

        End Sub

        Protected Overrides Function RunDialog(ByVal hwndOwner As IntPtr) As Boolean

            Return m_dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK

        End Function

        Public Property SelectedPath() As String
            Get

                Return m_dialog.SelectedPath

            End Get
            Set(ByVal Value As String)

                m_dialog.SelectedPath = Value

            End Set
        End Property

        Public Overloads Sub Dispose()

            m_dialog.Dispose()

        End Sub

    End Class
End Namespace
