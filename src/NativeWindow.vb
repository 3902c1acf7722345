Imports System.Text

''' <summary>
''' Thin wrappers over user32 calls that read and place other windows by handle.
''' </summary>
Public NotInheritable Class NativeWindow

    Private Structure NativeRect
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    Private Declare Function GetForegroundWindow Lib "user32.dll" () As IntPtr
    Public Shared Function GetForegroundWindowHandle() As IntPtr
        Return GetForegroundWindow()
    End Function
    Private Declare Function GetWindowRect Lib "user32.dll" (ByVal hWnd As Integer, ByRef lpRect As NativeRect) As Integer

    ''' <summary>
    ''' GetWindowRect reports the window's edges in screen coordinates. They become a Rectangle with
    ''' width Right minus Left and height Bottom minus Top.
    ''' </summary>
    Public Shared Function GetWindowBounds(ByVal windowHandle As IntPtr) As Rectangle
        Dim rect As New NativeRect
        GetWindowRect(CInt(windowHandle), rect)
        Dim bounds As New Rectangle(rect.Left, rect.Top, rect.Right - rect.Left, rect.Bottom - rect.Top)
        Return bounds
    End Function
    Private Declare Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As UInteger) As Boolean
    ''' <summary>
    ''' Passes HWND_NOTOPMOST, which places the window above all non-topmost windows and clears
    ''' topmost state. Flags 0 let the position, size and z-order all take effect.
    ''' </summary>
    Public Shared Sub SetWindowTopmost(ByVal windowHandle As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        Const HWND_NOTOPMOST As Integer = -2

        SetWindowPos(windowHandle, CType(HWND_NOTOPMOST, IntPtr), x, y, width, height, 0UI)
    End Sub
    Private Declare Function GetWindowThreadProcessId Lib "user32.dll" (ByVal hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer

    Public Shared Function GetWindowProcessId(ByVal windowHandle As IntPtr) As Integer
        Dim processId As Integer
        ' The function's return value is the thread id and is discarded; the process id comes back
        ' through the ByRef argument.
        GetWindowThreadProcessId(windowHandle, processId)
        Return processId
    End Function
    Private Declare Auto Function GetWindowText Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal lpString As StringBuilder, ByVal nMaxCount As Integer) As Integer

    Public Shared Function GetWindowTitle(ByVal windowHandle As IntPtr) As String
        ' The buffer holds 256 characters including the terminator, so longer titles are cut to
        ' 255.
        Dim title As New StringBuilder(256)
        GetWindowText(windowHandle, title, title.Capacity)
        Return title.ToString()
    End Function
End Class
