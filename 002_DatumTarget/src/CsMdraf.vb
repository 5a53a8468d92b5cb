''' <summary>
''' Drives an external drafting application from .NET: it starts the program from a folder read from
''' the current user's registry, finds its main window under either of two window classes, and
''' otherwise talks to it through late-bound COM. The window members use that lookup to bring the
''' window forward, to test that it exists, or to make it the owner of another window. Each COM
''' member attaches through GetAppObj, works on the application or on its active document and that
''' document's DB object, and lets go of the reference before returning, so no COM reference is held
''' between calls. The window and COM members can only succeed once Load has started the program or
''' it is already running.
''' </summary>
Public Class CsMdraf
    ''' <summary>
    ''' Passed as the index to SetWindowLong, -8 replaces a window's owner rather than a style.
    ''' </summary>
    Const GWL_HWNDPARENT = (-8)
    Private MDRAFCLASS As String = "MDSpt04MainClass"        '01.08.28
    Private MDRAFCLASS2 As String = "MDSpt04MainClassOLE"    '01.08.28
    Private InsertFile As String          '02.03.03 add
    Private F_Wari As Boolean
    Const PI = 3.14159265358973#


    '関数の定義
    ' lpWindowName goes as a plain string, so vbNullString reaches FindWindow as a null pointer.
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpWindowName As String) As Integer
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Integer) As Integer
    Private Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer


    ''' <summary>
    ''' Every COM member calls this afresh instead of caching the object, and each clears or
    ''' releases what it got before it returns.
    ''' </summary>
    Private Function GetAppObj() As Object
        Return GetObject("", "MDrafWin.Application")
    End Function
    ''' <summary>
    ''' Truncates X to s decimals, or to tens, hundreds and so on when s is negative. Int floors, so
    ''' negative values move further from zero: X=-3.14159, s=2 gives -3.15.
    ''' </summary>
    Private Function RoundDown(ByVal X As Double, ByVal s As Integer) As Double

        ' ********** コード開始(ByVal X As Double, ByVal S As Integer) **********
        Dim SS As Double

        SS = Math.Pow(10.0#, Math.Abs(s))
        If s > 0 Then
            ' The text after the decimal point is compared with s. For X=3.14159 and s=2 that is
            ' 7-2=5 digits, more than 2, so the result is Int(314.159)/100=3.14. With no point,
            ' InStr is 0 and the whole text length counts: X=5 with s=2 is returned as is.
            If Len(CStr(X)) - Len(Left$(CStr(X), InStr(CStr(X), "."))) <= s Then
                RoundDown = X
            Else
                RoundDown = Int(X * SS) / SS
            End If
        Else
            ' With s=-2, SS is 100 and X=1234 gives Int(12.34)*100=1200. With s=0, SS is 1 and the
            ' result is simply Int(X).
            RoundDown = Int(X / SS) * SS
        End If

        ' ********** コード終了(ByVal X As Double, ByVal S As Integer) **********
    End Function
    Public Function Load() As Boolean

        Dim reg As Microsoft.Win32.RegistryKey
        Dim ExecPath As String
        Dim MdrafAppId As Integer
        ' ********** コード開始() **********
        reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Mutoh\Spirit\2011\General", False)
        If reg Is Nothing Then
            Return False
        End If
        ExecPath = reg.GetValue("ExecPath")

        If ExecPath Is Nothing Then
            reg.Close()
            Return False
        End If
        reg.Close()

        ' The quotes keep a path with spaces intact. Shell does not wait for the program, and 0
        ' means no process started.
        MdrafAppId = Shell("""" & ExecPath & "\MDrafSpr.exe" & """", AppWinStyle.MinimizedFocus)  '2003.05.06 センターだと全体が見えないので改善（修正）
        ' Shell returns the new process id, so a zero here means nothing was launched. Success
        ' does not mean the program is ready for COM calls yet.
        If MdrafAppId = 0 Then
            Return False
        End If
        ' ********** コード終了() **********
        Return True
    End Function
    Public Sub Lock(ByVal sSet As Boolean)
        Dim MDrafApp As Object
        ' ********** コード開始(ByVal sSet) **********
        MDrafApp = GetAppObj()
        ' True disables the application so the user cannot work in it; False enables it again.
        If sSet Then
            MDrafApp.Enable = False
        Else
            MDrafApp.Enable = True
        End If
        MDrafApp = Nothing
        ' ********** コード終了(ByVal sSet) **********
    End Sub
    Public Function Active() As Boolean

        Dim MdrafMainWnd As Integer
        Dim Ret As Integer
        Dim MemCondition As Integer  'MsgBox 用
        ' ********** コード開始() **********

        MdrafMainWnd = 0
        Ret = 0
        MemCondition = 0

        ' The main class is tried first and the OLE class only if that finds nothing. Active,
        ' Serch and Child all share this order.
        Ret = FindWindow(MDRAFCLASS, vbNullString)   '01.08.28
        If Ret = 0 Then                              '01.08.28
            Ret = FindWindow(MDRAFCLASS2, vbNullString) '01.08.28
        End If                                       '01.08.28
        If Ret = 0 Then
            Return False
        End If

        ' SetForegroundWindow returns nonzero when the window was brought to the front, so zero is
        ' reported as failure.
        MdrafMainWnd = SetForegroundWindow(Ret)
        If MdrafMainWnd = 0 Then
            Return False
        End If
        ' ********** コード終了() **********
        Return True
    End Function
    Public Function Serch() As Boolean

        Dim ret As Integer
        Dim ret2 As Integer
        ' ********** コード開始() **********
        ret = 0
        ret2 = 0

        ' Serch only tests for the window and changes nothing. Either class being present is
        ' enough for True.
        ret = FindWindow(MDRAFCLASS, vbNullString) '01.08.28
        If ret = 0 Then                            '01.08.28
            ret2 = FindWindow(MDRAFCLASS2, vbNullString) '01.08.28
        Else
            Return True
        End If

        If ret2 = 0 Then
            Return False
        End If
        ' ********** コード終了() **********
        Return True
    End Function
    Public Function Child(ByVal mHwnd As Integer) As Boolean

        Dim ret As Integer
        Dim ret2 As Integer
        ' ********** コード開始(ByVal mHwnd) **********
        ret = 0
        ret2 = 0

        ret = FindWindow(MDRAFCLASS, vbNullString)  '01.08.28
        If ret = 0 Then                             '01.08.28
            ret = FindWindow(MDRAFCLASS2, vbNullString) '01.08.28
        End If                                      '01.08.28
        If ret = 0 Then
            Return False
        End If

        ' 自身をオーナーとする 
        ret2 = SetWindowLong(mHwnd, (GWL_HWNDPARENT), ret)
        ' ********** コード終了(ByVal mHwnd) **********
        Return True
    End Function
    Public Function COM_DEF() As Boolean

        Dim Ret As Boolean
        Dim MDrafApp As Object


        ' ********** コード開始() **********
        '下記追加　Ver18   ２００３年１１月２８日
        Ret = False
        MDrafApp = GetAppObj()

        With MDrafApp.ActiveDocument
            ' This puts the active document back into its default operation.
            Call .OpToDefault()
        End With

        Call Runtime.InteropServices.Marshal.ReleaseComObject(MDrafApp)
        MDrafApp = Nothing
        ' ********** コード終了() **********
        Return Ret
    End Function
    Public Function GET_DW_NAME(ByRef D_NAME As String, ByRef COMMENT As String) As Boolean

        Dim MDrafApp As Object
        Dim Doc As Object
        Dim DB As Object


        ' ********** コード開始(ByRef D_NAME, ByRef COMMENT) **********


        MDrafApp = GetAppObj()

        Doc = MDrafApp.ActiveDocument
        DB = Doc.DB

        '//  図面名称／部品名称の取得
        Try
            D_NAME = DB.GetDrawingName()
        Catch ex As Exception
            D_NAME = ""
        End Try

        '//  コメント文字列の取得
        Try
            COMMENT = DB.GetCommentStr()
        Catch ex As Exception
            COMMENT = ""
        End Try

        DB = Nothing
        Doc = Nothing
        Call Runtime.InteropServices.Marshal.ReleaseComObject(MDrafApp)
        MDrafApp = Nothing
        ' ********** コード終了(ByRef D_NAME, ByRef COMMENT) **********
        Return True
    End Function
    '**********************************************************
    '  シェルなどの情報を取得する
    Public Function GET_PROP(ByVal fname As String, ByRef Z_NO As String, ByRef Z_CODE As String, ByRef Z_NAME As String, ByRef Z_NAME2 As String, ByRef Z_COUNT As Integer, ByRef Z_NAME3 As String, ByRef Z_DATE As Date, ByRef Z_SCALE As String, ByRef Z_NAME4 As String) As Boolean

        Dim MDrafApp As Object
        Dim p_count As Integer
        Dim i As Integer
        Dim PropName As String
        Dim PropValue As String
        Dim ReturnValue As Short
        Dim FilePropArray As Object

        ' ********** コード開始(ByVal fname, ByRef Z_NO, ByRef Z_CODE, ByRef Z_NAME, ByRef Z_NAME2, ByRef Z_COUNT, ByRef Z_NAME3, ByRef Z_DATE, ByRef Z_SCALE, ByRef Z_NAME4) **********

        MDrafApp = GetAppObj()

        FilePropArray = Nothing
        FilePropArray = MDrafApp.NewPropArray()
        ' ReturnValue is filled by reference, and 1 means the file's property list was read.
        ' Otherwise the application is released and False is returned, leaving every output
        ' untouched.
        FilePropArray = MDrafApp.GetFilePropArray(fname, ReturnValue)

        'プロパティーの一覧を取得
        If ReturnValue <> 1 Then
            Call Runtime.InteropServices.Marshal.ReleaseComObject(MDrafApp)
            Return False
        End If
        p_count = FilePropArray.GetCount()
        '//-1しないと正常表示されない
        For i = 0 To p_count - 1 Step 1
            PropName = ""
            PropValue = ""
            ' Items whose GetItem does not return 1, and names that match no Case, are skipped.
            ' Any output whose property is absent keeps the value the caller passed in.
            ReturnValue = FilePropArray.GetItem(i, PropName, PropValue)
            If ReturnValue = 1 Then
                Select Case PropName
                    Case "図番"
                        Z_NO = PropValue
                    Case "コード"
                        Z_CODE = PropValue
                    Case "品名"
                        Z_NAME = PropValue
                    Case "機種名"
                        Z_NAME2 = PropValue
                    Case "数量"
                        Try
                            ' CInt rounds text such as "3.6" to 4. Text that cannot be converted
                            ' throws and gives 0.
                            Z_COUNT = CInt(PropValue)
                        Catch ex As Exception
                            Z_COUNT = 0
                        End Try
                    Case "材質"
                        Z_NAME3 = PropValue
                    Case "日付"
                        Try
                            ' The value is wrapped in # signs and parsed as a date. If that fails,
                            ' a fixed default date is stored instead of an error.
                            Z_DATE = CDate("#" & PropValue & "#")
                        Catch ex As Exception
                            Z_DATE = CDate("#2000/01/01#")
                        End Try
                    Case "尺度"
                        Z_SCALE = PropValue
                    Case "設計者"
                        Z_NAME4 = PropValue

                End Select
            End If
        Next i
        FilePropArray = Nothing
        Call Runtime.InteropServices.Marshal.ReleaseComObject(MDrafApp)
        MDrafApp = Nothing
        Return True
    End Function

    Public Function Open(ByVal F_Name As String) As Boolean

        Dim MDrafApp As Object
        Dim ReturnValue As Boolean

        ' ********** コード開始(ByVal F_Name) **********

        MDrafApp = GetAppObj()
        ' The late-bound result of OpenFile is converted to Boolean and becomes this method's
        ' result.
        ReturnValue = MDrafApp.OpenFile(F_Name)

        Call Runtime.InteropServices.Marshal.ReleaseComObject(MDrafApp)
        MDrafApp = Nothing
        ' ********** コード終了(ByVal F_Name) **********
        Return ReturnValue
    End Function
    '**********************************************************
    '   DL-OptionからDLの尺度を設定
    Public Function SET_SCALE(ByVal dScale As Double) As Boolean

        Dim MDrafApp As Object

        Dim ret As Integer


        ' ********** コード開始(ByVal dScale) **********
        '   スケールの設定

        MDrafApp = GetAppObj()
        With MDrafApp.ActiveDocument
            ' The document is reset to its default operation before the scale is set. A return of
            ' zero or more from SetEnvPscale counts as success.
            Call .OpToDefault()
            ret = .SetEnvPscale(dScale)
        End With
        Call Runtime.InteropServices.Marshal.ReleaseComObject(MDrafApp)
        MDrafApp = Nothing
        ' ********** コード終了(ByVal dScale) **********
        If ret >= 0 Then Return True
        Return False
    End Function
    Public Function GET_SCALE() As Double


        Dim MDrafApp As Object
        Dim Doc As Object
        Dim DB As Object
        ' ********** コード開始() **********

        MDrafApp = GetAppObj()
        Doc = MDrafApp.ActiveDocument
        DB = Doc.DB

        ' Assigning to the function name makes the DB's current scale the method's result.
        GET_SCALE = DB.GetEnvPscale()

        DB = Nothing
        Doc = Nothing
        Call Runtime.InteropServices.Marshal.ReleaseComObject(MDrafApp)
        MDrafApp = Nothing
        ' ********** コード終了() **********
    End Function
    Public Sub MdrafSetStber(ByVal Msg1 As String, ByVal Msg2 As String, ByVal msg3 As String, ByVal Msg4 As String)

        Dim MDrafApp As Object

        ' ********** コード開始(ByVal Msg1, ByVal Msg2, ByVal msg3, ByVal Msg4) **********
        MDrafApp = GetAppObj()
        ' The messages go to different places: Msg1 and Msg2 to the two status bar areas, and msg3
        ' and Msg4 together to the command bar.
        Call MDrafApp.SetPrompt(Msg1)     ' ステータスバー１に表示
        Call MDrafApp.SetStatLine(Msg2)   ' ステータスバー２に表示

        Call MDrafApp.SetCmdName(msg3, Msg4)  ' コマンドバーにコマンド名とメッセージを表示
        Call Runtime.InteropServices.Marshal.ReleaseComObject(MDrafApp)
        MDrafApp = Nothing
        ' ********** コード終了(ByVal Msg1, ByVal Msg2, ByVal msg3, ByVal Msg4) **********

    End Sub
    Public Sub MDrafRectReDraw(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)

        '指定した範囲に含まれる DL 図形の再描画（WinMDraft関数群）
        Dim App, Doc As Object
        ' With an upper bound of 2, each array holds three elements. Only indexes 0 and 1 are
        ' filled, so the third stays 0. The corners are passed in the order given, without
        ' sorting.
        Dim MinPt(2) As Double
        Dim MaxPt(2) As Double

        ' **********コード開始(ByVal x1#, ByVal y1#, ByVal x2#, ByVal y2#)

        App = GetAppObj()
        Doc = App.ActiveDocument
        MinPt(0) = x1 : MinPt(1) = y1
        MaxPt(0) = x2 : MaxPt(1) = y2
        Call Doc.RedrawRect(MinPt, MaxPt)

        Doc = Nothing
        Call Runtime.InteropServices.Marshal.ReleaseComObject(App)
        App = Nothing

    End Sub
End Class
