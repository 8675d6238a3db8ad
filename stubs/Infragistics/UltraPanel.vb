' Stand-in for Infragistics.Win.Misc.UltraPanel, which no registry here serves: only the members that
' the launcher calls, written from its callers.

Namespace Win.Misc

    ''' <summary>
    ''' A panel that holds its content in ClientArea, paints its Appearance and border under it, and
    ''' raises the ...Client mouse events, with itself as sender, for the mouse over ClientArea.
    ''' </summary>
    Public Class UltraPanel
        Inherits Control

        Private m_Appearance As Appearance
        Private m_BorderStyle As UIElementBorderStyle

        Public Event MouseEnterClient As EventHandler
        Public Event MouseLeaveClient As EventHandler
        Public Event MouseDownClient As MouseEventHandler
        Public Event MouseUpClient As MouseEventHandler

        Public ReadOnly Property ClientArea As New UltraPanelClientArea With {.Dock = DockStyle.Fill, .BackColor = Color.Transparent}

        Public Sub New()
            Me.Appearance = New Appearance()
            Me.Controls.Add(Me.ClientArea)
            AddHandler Me.ClientArea.MouseEnter, Sub(sender, e) RaiseEvent MouseEnterClient(Me, e)
            AddHandler Me.ClientArea.MouseLeave, Sub(sender, e) RaiseEvent MouseLeaveClient(Me, e)
            AddHandler Me.ClientArea.MouseDown, Sub(sender, e) RaiseEvent MouseDownClient(Me, e)
            AddHandler Me.ClientArea.MouseUp, Sub(sender, e) RaiseEvent MouseUpClient(Me, e)
        End Sub

        Public Property Appearance As Appearance
            Get
                Return m_Appearance
            End Get
            Set(ByVal value As Appearance)
                If m_Appearance IsNot Nothing Then RemoveHandler m_Appearance.Changed, AddressOf OnAppearanceChanged
                m_Appearance = value
                AddHandler m_Appearance.Changed, AddressOf OnAppearanceChanged
                Me.Invalidate(True)
            End Set
        End Property

        Public Property BorderStyle As UIElementBorderStyle
            Get
                Return m_BorderStyle
            End Get
            Set(ByVal value As UIElementBorderStyle)
                m_BorderStyle = value
                Me.Invalidate(True)
            End Set
        End Property

        Private Sub OnAppearanceChanged(ByVal sender As Object, ByVal e As EventArgs)
            Me.Invalidate(True)
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            MyBase.OnPaintBackground(e)

            If m_Appearance.BackGradientStyle = GradientStyle.Vertical Then
                Using brush As New Drawing2D.LinearGradientBrush(Me.ClientRectangle, m_Appearance.BackColor, m_Appearance.BackColor2, Drawing2D.LinearGradientMode.Vertical)
                    e.Graphics.FillRectangle(brush, Me.ClientRectangle)
                End Using
            ElseIf Not m_Appearance.BackColor.IsEmpty Then
                Using brush As New SolidBrush(m_Appearance.BackColor)
                    e.Graphics.FillRectangle(brush, Me.ClientRectangle)
                End Using
            End If

            If m_BorderStyle = UIElementBorderStyle.Solid AndAlso Not m_Appearance.BorderColor.IsEmpty Then
                Using pen As New Pen(m_Appearance.BorderColor)
                    e.Graphics.DrawRectangle(pen, 0, 0, Me.Width - 1, Me.Height - 1)
                End Using
            End If
        End Sub

    End Class

    ''' <summary>
    ''' The content of an UltraPanel. Its Padding moves the content by its Left and Top.
    ''' </summary>
    Public Class UltraPanelClientArea
        Inherits Panel

        Private m_Shift As Padding

        Protected Overrides Sub OnPaddingChanged(ByVal e As EventArgs)
            For Each ctrl As Control In Me.Controls
                ctrl.Location += New Size(Me.Padding.Left - m_Shift.Left, Me.Padding.Top - m_Shift.Top)
            Next
            m_Shift = Me.Padding
            MyBase.OnPaddingChanged(e)
        End Sub

    End Class

End Namespace
