Imports System.Windows.Interop

Namespace Controls
''' <summary>
''' Native window style calls are used because WPF exposes no property for extended window styles.
''' </summary>
Public Class Alert
    Private Const GWL_EXSTYLE As Integer = -20
    ''' <summary>
    ''' Extended-style bit that marks the window as a tool window.
    ''' </summary>
    Private Const WS_EX_TOOLWINDOW As Integer = 128

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Shared Function GetWindowLong(hwnd As IntPtr, index As Integer) As Integer
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Shared Function SetWindowLong(hwnd As IntPtr, index As Integer, newStyle As Integer) As Integer
    End Function

    Private Sub Form_Loaded(sender As Object, e As RoutedEventArgs)
        'Hide the window from the Alt+Tab menu by changing its extended style.
        Dim helper As WindowInteropHelper = New WindowInteropHelper(Me)
        ' The flag is ORed into the current extended style, so every other bit already set is
        ' kept; the handle is valid by Loaded because the window's source has been created.
        SetWindowLong(helper.Handle, GWL_EXSTYLE, GetWindowLong(helper.Handle, GWL_EXSTYLE) Or WS_EX_TOOLWINDOW)
    End Sub
End Class
End Namespace
