''' <summary>
''' Values and calls shared by both dialogs: the colour mode and user-colour file read at start,
''' the dialog caption for messages, the INI reader and the window-placement call.
''' </summary>
Public Module MdMain
    ''' <summary>
    ''' True draws colour 1 black instead of white. Set at start from [UserColor] BW_MODE.
    ''' </summary>
    Public BW_MODE As Boolean
    ''' <summary>
    ''' The settings file whose [UserColor] section holds Color1 to Color8 as "R G B".
    ''' </summary>
    Public G_COLOR_INI As String = ""
    Public G_PROG_TITLE As String = ""

    Public Const HWND_TOPMOST As Integer = -1
    Public Const SWP_NOSIZE As Integer = &H1
    Public Const SWP_NOMOVE As Integer = &H2

    Public Declare Function SetWindowPos Lib "user32" (ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads one value, or strDefault when the file, section or key is missing.
    ''' </summary>
    Public Function GetINIString(ByVal strSection As String, ByVal strKey As String, ByVal strFile As String, ByVal strDefault As String) As String
        Dim tmpName As String = New String(" "c, 255)
        Dim lngRet As Integer = GetPrivateProfileString(strSection, strKey, strDefault, tmpName, 255, strFile)
        Return tmpName.Substring(0, lngRet)
    End Function

    ''' <summary>
    ''' The start of both programs, before the dialog loads: the settings file is the dialog's
    ''' DrawEx.ini, and the title is its caption. Returns the dialog.
    ''' </summary>
    Public Function StartDialog(ByVal frm As Object) As Object
        G_COLOR_INI = frm.GetAppFile("DrawEx.ini")
        BW_MODE = (GetINIString("UserColor", "BW_MODE", G_COLOR_INI, "0") = "1")
        G_PROG_TITLE = frm.Text
        Return frm
    End Function
End Module
