Imports System.Runtime.InteropServices

''' <summary>
''' The window functions of the system that the add-in calls.
''' </summary>
Friend Class Win32
    <DllImport("user32.dll")>
    Friend Shared Function SetParent(ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Integer
    End Function
End Class
