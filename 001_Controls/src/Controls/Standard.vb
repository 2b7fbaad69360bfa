Namespace Controls
Public Module Standard

    Private factor As Integer = 0

    ''' <summary>
    ''' 2 on screens above 96 dpi, otherwise 1, as the forms' own VGAFactor decides. The screen is
    ''' asked once, since grids call this on every paint and pointer move.
    ''' </summary>
    Public Function VGAFactor() As Integer
        If factor = 0 Then
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                factor = If(g.DpiY > 96, 2, 1)
            End Using
        End If
        Return factor
    End Function

    ''' <summary>
    ''' The folder the program runs from.
    ''' </summary>
    Public Function getAppPath() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

End Module
End Namespace
