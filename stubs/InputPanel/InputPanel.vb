' Stand-in for the device's soft keyboard (Microsoft.WindowsCE.Forms.InputPanel of the compact
' framework). This host has no soft keyboard: Enabled only records the state and raises
' EnabledChanged, and Bounds is the strip along the bottom of the screen the keyboard would cover.
Namespace Microsoft.WindowsCE.Forms
    Public Class InputPanel
        Inherits System.ComponentModel.Component

        Private m_enabled As Boolean

        Public Event EnabledChanged As EventHandler

        Public Property Enabled() As Boolean
            Get
                Return m_enabled
            End Get
            Set(ByVal value As Boolean)
                If value <> m_enabled Then
                    m_enabled = value
                    RaiseEvent EnabledChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The keyboard is 80 pixels high and as wide as the screen.
        ''' </summary>
        Public ReadOnly Property Bounds() As Rectangle
            Get
                Dim screenBounds As Rectangle = Screen.PrimaryScreen.Bounds
                Return New Rectangle(0, screenBounds.Height - 80, screenBounds.Width, 80)
            End Get
        End Property
    End Class
End Namespace
