Namespace Controls
Public Module Standard

    ''' <summary>
    ''' 2 on screens above 96 dpi, otherwise 1, as the forms' own VGAFactor decides.
    ''' </summary>
    Public Function VGAFactor() As Integer
        Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            If g.DpiY > 96 Then
                Return 2
            End If
        End Using
        Return 1
    End Function

    ''' <summary>
    ''' The folder the program runs from.
    ''' </summary>
    Public Function getAppPath() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

End Module
End Namespace
