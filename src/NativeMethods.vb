''' <summary>
''' Video for Windows (avicap32) and user32 declarations that Form1 calls, with the capture window
''' and driver index that its menu handlers share. avicap32 exists on Windows only.
''' </summary>
Module NativeMethods

    Public Const WM_USER As Integer = &H400
    Public Const WM_CAP_CONNECT As Integer = WM_USER + 10
    Public Const WM_CAP_DISCONNECT As Integer = WM_USER + 11
    Public Const WM_CAP_SET_PREVIEW As Integer = WM_USER + 50
    Public Const WM_CAP_SET_PREVIEWRATE As Integer = WM_USER + 52
    Public Const WM_CAP_SET_SCALE As Integer = WM_USER + 53
    Public Const WS_CHILD As Integer = &H40000000
    Public Const WS_VISIBLE As Integer = &H10000000
    Public Const HWND_BOTTOM As Integer = 1
    Public Const SWP_NOMOVE As Integer = &H2
    Public Const SWP_NOZORDER As Integer = &H4

    ' The capture window, and the index of the driver it connects to (list position in lst1).
    Public hHwnd As Integer
    Public iDevice As Integer = 0

    ' Declare passes a ByVal String as VBByRefStr, so the driver's name and version come back in
    ' the buffers.
    Public Declare Function capGetDriverDescriptionA Lib "avicap32.dll" (ByVal wDriverIndex As Integer, ByVal lpszName As String, ByVal cbName As Integer, ByVal lpszVer As String, ByVal cbVer As Integer) As Boolean
    Public Declare Function capCreateCaptureWindowA Lib "avicap32.dll" (ByVal lpszWindowName As String, ByVal dwStyle As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hWndParent As Integer, ByVal nID As Integer) As Integer
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Public Declare Function DestroyWindow Lib "user32" (ByVal hwnd As Integer) As Boolean

End Module
