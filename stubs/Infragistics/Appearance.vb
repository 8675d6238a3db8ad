' Stand-in for Infragistics.Win's Appearance, GradientStyle and UIElementBorderStyle, which no registry
' here serves: only the members that the launcher calls, written from its callers.
Namespace Win

    Public Enum GradientStyle
        [Default]
        Vertical
    End Enum

    Public Enum UIElementBorderStyle
        [Default]
        Solid
    End Enum

    ''' <summary>
    ''' What an UltraPanel paints. Every change raises Changed, so that the panel shows it at once.
    ''' </summary>
    Public Class Appearance

        Private m_BackColor As Color
        Private m_BackColor2 As Color
        Private m_BackGradientStyle As GradientStyle
        Private m_BorderColor As Color

        Public Event Changed As EventHandler

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                m_BackColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor2 As Color
            Get
                Return m_BackColor2
            End Get
            Set(ByVal value As Color)
                m_BackColor2 = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackGradientStyle As GradientStyle
            Get
                Return m_BackGradientStyle
            End Get
            Set(ByVal value As GradientStyle)
                m_BackGradientStyle = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return m_BorderColor
            End Get
            Set(ByVal value As Color)
                m_BorderColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Clears the colours and the gradient, so the panel shows its parent's background again.
        ''' </summary>
        Public Sub Reset()
            m_BackColor = Color.Empty
            m_BackColor2 = Color.Empty
            m_BackGradientStyle = GradientStyle.Default
            m_BorderColor = Color.Empty
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
