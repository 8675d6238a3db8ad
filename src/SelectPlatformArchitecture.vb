''' <summary>
''' A dialog form that lets the user pick a 32-bit or 64-bit platform by clicking one of two
''' Infragistics panels, each tagged with its enum value on load. Mouse events from each panel and
''' from the controls directly inside its client area go to shared handlers. These handlers find the
''' owning panel and switch it between normal, hover and pressed looks. A left-button release inside
''' a panel stores that panel's tag, sets DialogResult to OK and closes the form, while Cancel
''' closes with DialogResult Cancel. Callers should read SelectedPlatformArchitecture only after an
''' OK result, since otherwise it holds the enum default _32bit.
''' </summary>
Public Class SelectPlatformArchitecture

    Private m_SelectedPlatformArchitecture As PlatformArchitecture

    Public ReadOnly Property SelectedPlatformArchitecture As PlatformArchitecture
        Get
            Return m_SelectedPlatformArchitecture
        End Get
    End Property

    Private Sub SelectPlatformArchitecture_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '* Initialize the panels
        Me.upnl32bit.Tag = PlatformArchitecture._32bit
        Me.upnl64bit.Tag = PlatformArchitecture._64bit

        AddPanel(Me.upnl32bit)
        AddPanel(Me.upnl64bit)
    End Sub

    '------------------------------------------------------------------------------------------------------------
    ' The various Buttons of the form
    '------------------------------------------------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        '* The user did not make the choice, return Cancel
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '------------------------------------------------------------------------------------------------------------
    ' The various Panels of the form
    '------------------------------------------------------------------------------------------------------------
    Private Sub AddPanel(ByVal panel As Infragistics.Win.Misc.UltraPanel)
        ' The client events cover the panel surface itself, while the child events below cover
        ' labels or images on top of it, which would otherwise take the mouse events away from the
        ' panel.
        AddHandler panel.MouseEnterClient, AddressOf OnPanelMouseEnter
        AddHandler panel.MouseLeaveClient, AddressOf OnPanelMouseLeave
        AddHandler panel.MouseDownClient, AddressOf OnPanelMouseDown
        AddHandler panel.MouseUpClient, AddressOf OnPanelMouseUp

        ' Only direct children of the client area are hooked, and the handlers rely on each hooked
        ' child's Parent.Parent being the UltraPanel.
        For Each ctrl As Control In panel.ClientArea.Controls
            AddHandler ctrl.MouseEnter, AddressOf OnPanelMouseEnter
            AddHandler ctrl.MouseLeave, AddressOf OnPanelMouseLeave
            AddHandler ctrl.MouseDown, AddressOf OnPanelMouseDown
            AddHandler ctrl.MouseUp, AddressOf OnPanelMouseUp
        Next
    End Sub

    ''' <summary>
    ''' This mirrors AddPanel, detaching the same four handlers from the panel and its direct
    ''' children.
    ''' </summary>
    Private Sub RemovePanel(ByVal panel As Infragistics.Win.Misc.UltraPanel)
        RemoveHandler panel.MouseEnterClient, AddressOf OnPanelMouseEnter
        RemoveHandler panel.MouseLeaveClient, AddressOf OnPanelMouseLeave
        RemoveHandler panel.MouseDownClient, AddressOf OnPanelMouseDown
        RemoveHandler panel.MouseUpClient, AddressOf OnPanelMouseUp

        For Each ctrl As Control In panel.ClientArea.Controls
            RemoveHandler ctrl.MouseEnter, AddressOf OnPanelMouseEnter
            RemoveHandler ctrl.MouseLeave, AddressOf OnPanelMouseLeave
            RemoveHandler ctrl.MouseDown, AddressOf OnPanelMouseDown
            RemoveHandler ctrl.MouseUp, AddressOf OnPanelMouseUp
        Next
    End Sub

    Private Sub OnPanelMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Dim uPanel As Infragistics.Win.Misc.UltraPanel

        If TypeOf sender Is Infragistics.Win.Misc.UltraPanel Then
            uPanel = CType(sender, Infragistics.Win.Misc.UltraPanel)
        Else
            ' A child's Parent is the panel's client area, and that area's Parent is the
            ' UltraPanel.
            uPanel = CType(sender, Control).Parent.Parent
        End If

        AssignHoverAppearance(uPanel)
    End Sub

    Private Sub OnPanelMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Dim uPanel As Infragistics.Win.Misc.UltraPanel

        If TypeOf sender Is Infragistics.Win.Misc.UltraPanel Then
            uPanel = CType(sender, Infragistics.Win.Misc.UltraPanel)
        Else
            uPanel = CType(sender, Control).Parent.Parent
        End If

        AssignNormalAppearance(uPanel)
    End Sub

    Private Sub OnPanelMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim uPanel As Infragistics.Win.Misc.UltraPanel

        ' Only the left button gives the pressed look, so other buttons leave the hover look in
        ' place.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If TypeOf sender Is Infragistics.Win.Misc.UltraPanel Then
                uPanel = CType(sender, Infragistics.Win.Misc.UltraPanel)
            Else
                uPanel = CType(sender, Control).Parent.Parent
            End If

            AssignMouseDownAppearance(uPanel)
        End If
    End Sub

    Private Sub OnPanelMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim uPanel As Infragistics.Win.Misc.UltraPanel

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If TypeOf sender Is Infragistics.Win.Misc.UltraPanel Then
                uPanel = CType(sender, Infragistics.Win.Misc.UltraPanel)
            Else
                uPanel = CType(sender, Control).Parent.Parent
            End If

            ' MousePosition is in screen coordinates, so it is converted into the client
            ' coordinates of the panel's parent, which are the same coordinates Bounds uses. For
            ' example, pressing on the 64-bit panel, dragging off it and releasing restores the
            ' normal look, makes no selection and leaves the dialog open.
            If Not uPanel.Bounds.Contains(uPanel.Parent.PointToClient(MousePosition)) Then
                AssignNormalAppearance(uPanel)
            Else
                AssignHoverAppearance(uPanel)

                '* The user clicked on a panel, return OK
                Me.m_SelectedPlatformArchitecture = CType(uPanel.Tag, PlatformArchitecture)

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    Private Sub AssignHoverAppearance(ByVal panel As Infragistics.Win.Misc.UltraPanel)
        panel.Appearance.BackColor = Color.White
        panel.Appearance.BackColor2 = Color.FromArgb(237, 245, 255)
        panel.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        panel.Appearance.BorderColor = Color.FromArgb(185, 215, 252)
        panel.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        ' Zero padding undoes the one-pixel offset of the pressed look, so the content returns to
        ' its resting position.
        panel.ClientArea.Padding = New Padding(0)
    End Sub

    Private Sub AssignMouseDownAppearance(ByVal panel As Infragistics.Win.Misc.UltraPanel)
        panel.Appearance.BackColor = Color.FromArgb(221, 235, 253)
        panel.Appearance.BackColor2 = Color.FromArgb(194, 220, 253)
        panel.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        panel.Appearance.BorderColor = Color.FromArgb(185, 215, 252)
        panel.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        ' A one-pixel left and top padding nudges the child controls down and to the right, which
        ' makes the panel look pushed in.
        panel.ClientArea.Padding = New Padding(1, 1, 0, 0)
    End Sub

    Private Sub AssignNormalAppearance(ByVal panel As Infragistics.Win.Misc.UltraPanel)
        ' Reset clears the colors and gradient set by the other looks. BorderStyle is not reset,
        ' so after a hover the border stays solid but is drawn in white.
        panel.Appearance.Reset()
        panel.Appearance.BorderColor = Color.White
        panel.ClientArea.Padding = New Padding(0)
    End Sub

End Class

''' <summary>
''' Each value is tied to a panel through its Tag, and _32bit is 0, which is also the default of the
''' selected-value field.
''' </summary>
Public Enum PlatformArchitecture
    _32bit
    _64bit
End Enum
