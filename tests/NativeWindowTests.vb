''' <summary>
''' NativeWindow on this machine's own windows, through the user32 stand-in under Xvfb.
''' </summary>
Public Class NativeWindowTests

    <Fact>
    Public Sub NativeWindowReadsAndPlacesAShownForm()
        Using form As New Form With {.Text = "Native window test", .FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(40, 50, 200, 120)}
            form.Show()
            form.Activate()
            Application.DoEvents()

            Assert.Equal("Native window test", BonusMiner.NativeWindow.GetWindowTitle(form.Handle))
            Assert.Equal(Process.GetCurrentProcess().Id, BonusMiner.NativeWindow.GetWindowProcessId(form.Handle))
            Assert.Equal(form.Bounds, BonusMiner.NativeWindow.GetWindowBounds(form.Handle))
            ' With no window manager, keys go to the window under the pointer.
            Cursor.Position = New Point(100, 100)
            Application.DoEvents()
            Assert.Equal("Native window test", BonusMiner.NativeWindow.GetWindowTitle(BonusMiner.NativeWindow.GetForegroundWindowHandle()))

            BonusMiner.NativeWindow.SetWindowTopmost(form.Handle, 70, 80, 160, 90)
            For attempt As Integer = 1 To 20
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Next
            Assert.Equal(New Rectangle(70, 80, 160, 90), BonusMiner.NativeWindow.GetWindowBounds(form.Handle))
            Assert.Equal(New Rectangle(70, 80, 160, 90), form.Bounds)
        End Using
    End Sub

End Class
