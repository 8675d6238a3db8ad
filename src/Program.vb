Module Program

    ''' <summary>
    ''' Asks which version to install and starts its setup, found beside the launcher. Cancel starts none.
    ''' </summary>
    <STAThread()>
    Sub Main()
        Using dialog As New SelectPlatformArchitecture()
            If dialog.ShowDialog() = DialogResult.OK Then
                Dim setup As String = If(dialog.SelectedPlatformArchitecture = PlatformArchitecture._64bit, "Setup64.exe", "Setup32.exe")
                Process.Start(IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location), setup))
            End If
        End Using
    End Sub

End Module
