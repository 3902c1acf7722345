''' <summary>
''' NativeWindow on this machine's own windows, through the user32 stand-in under Xvfb.
''' </summary>
Public Class NativeWindowTests

    Private Shared Sub Settle()
        For attempt As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    <Fact>
    Public Sub NativeWindowReadsAndPlacesShownForms()
        Using bordered As New Form With {.Text = "Alpha ledger", .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(40, 50, 320, 210)},
              plain As New Form With {.Text = "Native window test", .FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(400, 50, 200, 120)}
            plain.Show()
            bordered.Show()
            bordered.Activate()
            Settle()

            Assert.Equal("Native window test", BonusMiner.NativeWindow.GetWindowTitle(plain.Handle))
            Assert.Equal(Process.GetCurrentProcess().Id, BonusMiner.NativeWindow.GetWindowProcessId(plain.Handle))
            Assert.Equal(plain.Bounds, BonusMiner.NativeWindow.GetWindowBounds(plain.Handle))
            ' With no window manager, keys go to the window under the pointer.
            Cursor.Position = New Point(100, 100)
            Settle()
            Assert.Equal(bordered.Handle, BonusMiner.NativeWindow.GetForegroundWindowHandle())
            Assert.Equal(bordered.Bounds, BonusMiner.NativeWindow.GetWindowBounds(bordered.Handle))

            ' Both report the rectangle asked for, with and without a border.
            BonusMiner.NativeWindow.SetWindowTopmost(bordered.Handle, 100, 120, 330, 220)
            BonusMiner.NativeWindow.SetWindowTopmost(plain.Handle, 470, 80, 160, 90)
            Settle()
            Assert.Equal(New Rectangle(100, 120, 330, 220), BonusMiner.NativeWindow.GetWindowBounds(bordered.Handle))
            Assert.Equal(New Rectangle(100, 120, 330, 220), bordered.Bounds)
            Assert.Equal(New Rectangle(470, 80, 160, 90), BonusMiner.NativeWindow.GetWindowBounds(plain.Handle))
            Assert.Equal(New Rectangle(470, 80, 160, 90), plain.Bounds)

            ' A long title is cut between characters, not inside one.
            plain.Text = New String("x"c, 250) & "äöüäöü"
            Settle()
            Assert.Equal(New String("x"c, 250) & "äö", BonusMiner.NativeWindow.GetWindowTitle(plain.Handle))

            ' A closed window belongs to no process.
            Dim closed As IntPtr = plain.Handle
            plain.Close()
            Settle()
            Assert.Equal(0, BonusMiner.NativeWindow.GetWindowProcessId(closed))
        End Using
    End Sub

End Class
