''' <summary>
''' Acts on the dialog as the mouse does: the cursor is put where the user's would be, and the
''' control under it raises the mouse event that Windows Forms would raise.
''' </summary>
Public Class SelectPlatformArchitectureTests

    ''' <summary>
    ''' Its X and Y are 0, so the tests give a pointer position by moving Cursor.Position instead of
    ''' through these arguments.
    ''' </summary>
    Private Shared ReadOnly Left As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)

    ''' <summary>
    ''' Looks the protected On... method up on Control by name and invokes it, so the control raises
    ''' its event with the given arguments. A name Control does not declare makes GetMethod return
    ''' Nothing and the Invoke call throw.
    ''' </summary>
    Private Shared Sub Raise(ByVal ctrl As Control, ByVal onEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(ctrl, New Object() {e})
    End Sub

    ''' <summary>
    ''' Searches every nested control by Name. The (0) throws when nothing matches and takes the
    ''' first found when names repeat.
    ''' </summary>
    Private Shared Function Find(ByVal dialog As Form, ByVal name As String) As Control
        Return dialog.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' The look these tests check is the back colour and the client-area padding, whose Left and
    ''' Top shift the panel's content.
    ''' </summary>
    Private Shared Sub AssertLook(ByVal panel As UltraPanel, ByVal backColor As Color, ByVal padding As Padding)
        Assert.Equal(backColor, panel.Appearance.BackColor)
        Assert.Equal(padding, panel.ClientArea.Padding)
    End Sub

    Private Shared Sub ClickInside(ByVal panel As UltraPanel)
        ' Cursor.Position is in screen coordinates, so the point is converted from the panel's
        ' own. The release check in the cancel test shows the cursor's place on release decides
        ' whether a press counts.
        Cursor.Position = panel.PointToScreen(New Point(5, 5))
        Raise(panel.ClientArea, "OnMouseDown", Left)
        Raise(panel.ClientArea, "OnMouseUp", Left)
    End Sub

    <Fact>
    Public Sub MouseOverPanelOrLabelGivesHoverLookAndLeavingGivesNormalLook()
        Using dialog As New SelectPlatformArchitecture()
            dialog.Show()
            Dim panel As UltraPanel = Find(dialog, "upnl32bit")

            ' Hovering the client area or the label must give the same look. Each leave has to
            ' restore the normal look so that the second pass starts from it.
            For Each ctrl As Control In {panel.ClientArea, Find(dialog, "lbl32bit")}
                Raise(ctrl, "OnMouseEnter", EventArgs.Empty)
                AssertLook(panel, Color.White, New Padding(0))
                Assert.Equal(GradientStyle.Vertical, panel.Appearance.BackGradientStyle)

                Raise(ctrl, "OnMouseLeave", EventArgs.Empty)
                AssertLook(panel, Color.Empty, New Padding(0))
                Assert.Equal(Color.White, panel.Appearance.BorderColor)
            Next

            ' A disposed dialog leaves no handler on its panels.
            dialog.Dispose()
            ' The panel variable still reaches the client area after Dispose. An unchanged look
            ' shows that nothing reacted to the enter.
            Raise(panel.ClientArea, "OnMouseEnter", EventArgs.Empty)
            AssertLook(panel, Color.Empty, New Padding(0))
        End Using
    End Sub

    <Fact>
    Public Sub LeftPressGivesPressedLookAndRightPressChangesNothing()
        Using dialog As New SelectPlatformArchitecture()
            dialog.Show()
            Dim panel As UltraPanel = Find(dialog, "upnl64bit")

            ' A right press must leave the normal look, so the left press after it is what brings
            ' the pressed look.
            Raise(Find(dialog, "lbl64bit"), "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
            AssertLook(panel, Color.Empty, New Padding(0))

            Raise(Find(dialog, "lbl64bit"), "OnMouseDown", Left)
            ' The pressed look is the colour 221,235,253 and a padding of 1,1,0,0. That padding
            ' moves the panel's content one pixel right and one pixel down.
            AssertLook(panel, Color.FromArgb(221, 235, 253), New Padding(1, 1, 0, 0))
        End Using
    End Sub

    <Fact>
    Public Sub LeftReleaseOutsideThePanelCancelsThePress()
        Using dialog As New SelectPlatformArchitecture()
            dialog.Show()
            Dim panel As UltraPanel = Find(dialog, "upnl64bit")

            Raise(Find(dialog, "lbl64bit"), "OnMouseDown", Left)
            ' The release is raised on the label that took the press, as Windows Forms does while
            ' the mouse is captured, but the cursor is over Cancel.
            Cursor.Position = Find(dialog, "btnCancel").PointToScreen(New Point(5, 5))
            Raise(Find(dialog, "lbl64bit"), "OnMouseUp", Left)

            AssertLook(panel, Color.Empty, New Padding(0))
            ' No result is set and the dialog stays open. The cancelled press neither chose a
            ' version nor acted as Cancel.
            Assert.Equal(DialogResult.None, dialog.DialogResult)
            Assert.True(dialog.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Runs the launcher's Main as the program starts it, and answers its dialog once it shows.
    ''' </summary>
    Private Shared Sub RunMain(ByVal answer As Action(Of SelectPlatformArchitecture))
        ' A Windows Forms timer ticks on the message loop of this thread. It can only reach the
        ' dialog once ShowDialog in Main is pumping messages, and it polls every 100 ms until the
        ' dialog is visible.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim dialog = Application.OpenForms.OfType(Of SelectPlatformArchitecture).FirstOrDefault()
                                       If dialog IsNot Nothing AndAlso dialog.Visible Then
                                           ' Stopped before answering, so each RunMain answers
                                           ' just one dialog.
                                           timer.Stop()
                                           answer(dialog)
                                           ' A dialog that the answer did not close would hold Main for ever.
                                           If dialog.Visible Then dialog.Close()
                                       End If
                                   End Sub
            timer.Start()
            ' Runs Program.Main on the test thread. It returns once the dialog is closed and the
            ' chosen setup, if any, has been started.
            GetType(SelectPlatformArchitecture).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        End Using
    End Sub

    ''' <summary>
    ''' Reads the record up to 100 times, 100 ms apart, and returns the last lines read. A timeout
    ''' therefore shows as a too-short array in the caller's Assert.
    ''' </summary>
    Private Shared Function WaitForStarts(ByVal record As String, ByVal count As Integer) As String()
        Dim started As String() = {}
        For i As Integer = 1 To 100
            ' Main writes no record, so the file may not exist yet. Until it does, started stays
            ' empty.
            If IO.File.Exists(record) Then started = IO.File.ReadAllLines(record)
            If started.Length >= count Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return started
    End Function

    <Fact>
    Public Sub MainStartsTheSetupOfTheChosenVersionAndCancelStartsNone()
        ' The record lies in the folder Main starts the setups from. It is deleted first so that
        ' no earlier run adds lines.
        Dim record As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(SelectPlatformArchitecture).Assembly.Location), "setup.log")
        IO.File.Delete(record)

        ' Cancel gets no wait of its own. Its check is the assertion below: exactly one line after
        ' the 32-bit run means Cancel started nothing.
        RunMain(Sub(dialog) CType(dialog.CancelButton, Button).PerformClick())
        RunMain(Sub(dialog) ClickInside(Find(dialog, "upnl32bit")))
        Assert.Equal({"Setup32.exe"}, WaitForStarts(record, 1))

        RunMain(Sub(dialog) ClickInside(Find(dialog, "upnl64bit")))
        ' The record keeps the earlier line, so two lines are expected, in start order.
        Assert.Equal({"Setup32.exe", "Setup64.exe"}, WaitForStarts(record, 2))
    End Sub

End Class
