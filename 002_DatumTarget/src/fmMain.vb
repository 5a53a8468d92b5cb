' Places datum-target balloons in a running drawing application through late-bound automation
' objects, and keeps the dialog's settings in an INI file between sessions. On load the form reads
' its options, tier texts, marker size, sequence settings and colour numbers from section "2BAL"
' of DrawEx.ini, in the folder that GetAppFile finds in the registry, and writes them back when it
' closes. The OK button hands control to DrawDatum, which asks the user for a tip point and a
' centre point per balloon and draws a leader, an upper and a lower text, a divider and a circle,
' optionally turning them into a symbol. Each tier either repeats a fixed text or builds a running
' number or letter from a comma-separated settings string that fmSetup edits. Two owner-drawn
' combo boxes map their entries to the colour numbers G_DEF_COLOR_Line and G_DEF_COLOR_Moji, and
' GET_COLOR2 and the DrawItem handlers turn those numbers into swatches.
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports DatumTarget.MdMain

''' <summary>
''' State is shared across the handlers. strArrayT and strArrayU carry the tier settings between
''' load, fmSetup, DrawDatum and close. The colour numbers are set by the combo handlers and read by
''' DrawDatum. AppObj, DocObj and DbObj hold the automation objects while a drawing run is active.
''' </summary>
Public Class fmMain

    ' ベースデータ変換クラスの生成
#Disable Warning BC42105 ' 関数にすべてのコード パスから値が返されるわけではありません

    Private cMdraf As New CsMdraf


    ' 定数の宣言
    ' 入力された文字列の文字列バイト長を調べる。バイト長が254を越さないことを調べる。
    Const strByteErrorMsg1 As String = "入力文字列の最大長は254文字までです。"
    ''' <summary>
    ''' Both messages are shown together, joined by a line feed, when a tier text box is left
    ''' holding more than 254 characters. The same limit applies to what Load can read back for
    ''' those texts.
    ''' </summary>
    Const strByteErrorMsg2 As String = "文字列を最大サイズに切り詰めます｡ "


    ''' <summary>
    ''' Holds ten comma-separated fields, read by DrawDatum in this order: sequence flag (nonzero
    ''' for numbers, 0 for text with a running letter), start number, step, digit count, full-width
    ''' flag, text, letter step, bracket flag, text before and text after. When the key is absent,
    ''' Load supplies "1,1,1,0,0,65,1,0,,,", which numbers the balloons 1, 2, 3 without padding.
    ''' fmSetup edits it and FormClosed saves it under key Bal2T.
    ''' </summary>
    Dim strArrayT As String    '上段設定画面の入力情報を条件備忘録から取得（初期化時）
    ''' <summary>
    ''' Uses the same ten-field layout as strArrayT for the lower tier, and is saved under key
    ''' Bal2U.
    ''' </summary>
    Dim strArrayU As String    '下段設定画面の入力情報を条件備忘録から取得（初期化時）
    ''' <summary>
    ''' Holds the marker size text as read at load. MakrSize_Leave puts it back whenever the user
    ''' enters a non-numeric or out-of-range size, so it is the fallback for the whole session.
    ''' </summary>
    Dim strMsize As String     'マーカーサイズの入力情報を条件備忘録から取得（初期化時）
    ''' <summary>
    ''' PI and its multiples are compared with "=" in Getangle and CalcPolor, so every angle passed
    ''' between them must be built from this same constant for those exact tests to match.
    ''' </summary>
    Const PI As Double = 3.14159265358979
    ''' <summary>
    ''' Factor for turning degrees into radians; for example, 90 * toRad equals PI / 2.
    ''' </summary>
    Const toRad As Double = PI / 180.0# ' 度からラジアンへの変換
    ''' <summary>
    ''' Colour number for the leader, divider and circle. Values 1 to 16 are the fixed combo entries
    ''' (entry index plus 1), and values above 16 are a dialog colour number plus 16. Load restores
    ''' it from key LColor and FormClosed saves it.
    ''' </summary>
    Public G_DEF_COLOR_Line As Integer = 1
    ''' <summary>
    ''' Colour number for the two texts, with the same 1 to 16 and above-16 ranges as
    ''' G_DEF_COLOR_Line; it is stored under key TColor.
    ''' </summary>
    Public G_DEF_COLOR_Moji As Integer = 1
    ''' <summary>
    ''' Number shown by the optional eighteenth entry of CmbLineColor. It is assigned before that
    ''' entry is selected, so the re-entrant SelectedIndexChanged call copies it into
    ''' G_DEF_COLOR_Line; CmbLineColor_DrawItem reads it to paint that entry's swatch.
    ''' </summary>
    Private CL_17_Line As Integer = 1
    Private CL_17_Moji As Integer = 1
    ''' <summary>
    ''' Scratch slot that holds the application's current colour setting while DrawDatum switches to
    ''' the chosen line or text colour for one entity, then puts the old value back.
    ''' </summary>
    Private iColorEx As Integer

    'Windows APIとして用意されている関数の宣言
    Private Declare Function GetPrivateProfileString Lib _
       "kernel32" Alias "GetPrivateProfileStringA" ( _
       ByVal lpApplicationName As String, _
       ByVal lpKeyName As String, _
       ByVal lpDefault As String, _
       ByVal lpReturnedString As String, _
       ByVal nSize As Integer, _
       ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The profile functions use the ANSI ("A") entry points, so strings are marshalled in the
    ''' system code page. The String buffer passed to GetPrivateProfileString is filled in place,
    ''' and the return value counts what was written into it.
    ''' </summary>
    Private Declare Function GetPrivateProfileInt Lib _
       "kernel32" Alias "GetPrivateProfileIntA" ( _
       ByVal lpApplicationName As String, _
       ByVal lpKeyName As String, _
       ByVal nDefault As Integer, _
       ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Writes one key into the given INI file. FormClosed calls it once per setting, each time
    ''' looking up the file path again through GetAppFile.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "kernel32" _
        Alias "WritePrivateProfileStringA" (ByVal lpApplicationName _
        As String, ByVal lpKeyName As String, ByVal lpString As _
        String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Late-bound automation objects: the application, its active document, and the document's
    ''' database, which takes all entity creation and default settings. GetAppObj and DrawDatum fill
    ''' them in this order because each comes from the previous one, and DrawDatum sets them to
    ''' Nothing when its run ends.
    ''' </summary>
    Dim AppObj As Object
    Dim DocObj As Object
    Dim DbObj As Object
    '-----------------------------------
    ' システムパスの取得処理
    '-----------------------------------
    Dim RpSysPath As String = ""

    ''' <summary>
    ''' Asks COM, through Visual Basic's GetObject with an empty path, for an object of the
    ''' application's class; every route to the drawing application in this form starts here.
    ''' </summary>
    Private Function GetAppObject() As Object
        Return GetObject("", "MDrafWin.Application")

    End Function
    ''' <summary>
    ''' Fills AppObj, DocObj and DbObj in dependency order and makes the application window visible.
    ''' WisemanSetStber relies on AppObj having been set by this method or by DrawDatum.
    ''' </summary>
    Public Sub GetAppObj()
        AppObj = GetAppObject()
        AppObj.Visible = True
        DocObj = AppObj.ActiveDocument
        DbObj = DocObj.DB
    End Sub

    ''' <summary>
    ''' Turns the drawing application's Enable property on or off through a fresh object reference
    ''' that is released straight away. Load and the OK handler after a run pass False, and OK and
    ''' Cancel pass True before handing control away.
    ''' </summary>
    Public Sub MdrafEnable(ByVal Flg As Boolean)
        Dim [cObj] As Object             ' OLEコンテナコントロール

        ' WISE図面の有効化処理

        [cObj] = GetAppObject()
        [cObj].Enable = Flg
        [cObj] = Nothing

    End Sub
    Structure PntrDef
        Dim h As Double
        Dim w As Double
        Dim vi As Double
        Dim hi As Double
        Dim sl As Double
        Dim Font As String
    End Structure

    ''' <summary>
    ''' Two-dimensional point or direction used by the vector helpers and by DrawDatum's leader
    ''' calculation.
    ''' </summary>
    Structure Vector
        Dim x As Double ' ベクトルの x 座標
        Dim y As Double ' ベクトルの y 座標
    End Structure
    ''' <summary>
    ''' Shows the three prompts for the next pick: Msg1 at the cursor, Msg2 on the status line, and
    ''' msg3 with Msg4 as the command name. It uses AppObj directly, so AppObj must already be set.
    ''' </summary>
    Public Sub WisemanSetStber(ByVal Msg1 As String, ByVal Msg2 As String, ByVal msg3 As String, ByVal Msg4 As String)
        'カーソル上に表示するメッセージの設定
        AppObj.SetPrompt(Msg1)
        'ステータスラインに表示するメッセージの設定
        AppObj.SetStatLine(Msg2)
        'コマンドラインに表示するメッセージの設定
        AppObj.SetCmdName(msg3, Msg4)
    End Sub
    ''' <summary>
    ''' Returns v1 minus v2 component by component. DrawDatum uses it to get the direction from the
    ''' centre to the tip; for example, (10,0) minus (0,0) gives (10,0).
    ''' </summary>
    Private Function mdsVclcSubVec(ByVal v1 As Vector, ByVal v2 As Vector) As Vector
        Dim V As Vector ' 計算結果を表すベクトル

        V.x = v1.x - v2.x
        V.y = v1.y - v2.y

        mdsVclcSubVec = V
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the component-wise sum. DrawDatum adds the scaled direction back onto the centre to
    ''' get the point where the leader meets the circle.
    ''' </summary>
    Private Function mdsVclcAddVec(ByVal v1 As Vector, ByVal v2 As Vector) As Vector
        Dim V As Vector ' 計算結果を表すベクトル

        V.x = v1.x + v2.x
        V.y = v1.y + v2.y

        mdsVclcAddVec = V
        Exit Function
    End Function

    ''' <summary>
    ''' Scales both components by ratio; for example, 0.2 times (10,0) gives (2,0). A ratio below 1
    ''' shortens the vector without changing its direction.
    ''' </summary>
    Private Function mdsVclcMulVec(ByVal ratio As Double, ByVal v As Vector) As Vector
        Dim V_result As Vector  ' 計算結果を表すベクトル

        V_result.x = ratio * v.x
        V_result.y = ratio * v.y

        mdsVclcMulVec = V_result
        Exit Function
    End Function

    ' 始点から終点の角度を求める(0からPI*2までの範囲で返す)
    Public Function Getangle(ByVal x1 As Double, ByVal y1 As Double, _
                        ByVal x2 As Double, ByVal y2 As Double) As Double
        ' Works out the direction angle from point 1 to point 2. It takes the arctangent of the
        ' absolute rise over the absolute run and places it in the right quadrant by hand, so no
        ' negative angle comes out. When both points are the same, none of the tests match, ang
        ' keeps its default 0, and 0 is returned.
        Dim ang, MyAngle, X, Y As Double
        ' In the first quadrant the arctangent is the angle itself; for example, (0,0) to (1,1)
        ' gives Atan(1) = PI / 4.
        If x1 < x2 And y1 < y2 Then
            X = x2 - x1
            Y = y2 - y1
            X = System.Math.Abs(X)
            Y = System.Math.Abs(Y)
            ang = System.Math.Atan(Y / X)
            MyAngle = System.Math.Abs(ang)
        ElseIf x1 > x2 And y1 < y2 Then
            X = x1 - x2
            Y = y2 - y1
            X = System.Math.Abs(X)
            Y = System.Math.Abs(Y)
            ang = PI - System.Math.Atan(Y / X)
            MyAngle = System.Math.Abs(ang)
        ElseIf x1 > x2 And y1 > y2 Then
            X = x1 - x2
            Y = y1 - y2
            X = System.Math.Abs(X)
            Y = System.Math.Abs(Y)
            ang = System.Math.Atan(Y / X) + PI
            MyAngle = System.Math.Abs(ang)
        ElseIf x1 < x2 And y1 > y2 Then
            X = x2 - x1
            Y = y2 - y1
            X = System.Math.Abs(X)
            Y = System.Math.Abs(Y)
            ang = 2 * PI - System.Math.Atan(Y / X)
            MyAngle = System.Math.Abs(ang)
        Else
            If x1 < x2 And y1 = y2 Then
                ang = 0
            End If
            If x1 = x2 And y1 < y2 Then
                ang = PI / 2
            End If
            If x1 > x2 And y1 = y2 Then
                ang = PI
            End If
            If x1 = x2 And y1 > y2 Then
                ang = PI * 3 / 2
            End If
            MyAngle = System.Math.Abs(ang)

        End If
        Return MyAngle
    End Function
    ' 2 点間の距離を求める
    Public Function GetDistance(ByVal x1 As Double, ByVal y1 As Double, _
                            ByVal x2 As Double, ByVal y2 As Double) As Double
        ' Returns the Euclidean distance between the two points, using the same quadrant split as
        ' Getangle; every case reduces to the square root of the squared differences. For example,
        ' (1,5) to (4,1) falls in the x1 < x2, y1 > y2 case: X = 3, Y = 4, D = 5. Identical points
        ' match no case and return 0.
        Dim D, X, Y As Double
        If x1 < x2 And y1 < y2 Then
            X = x2 - x1
            Y = y2 - y1
            X = System.Math.Abs(X)
            Y = System.Math.Abs(Y)
            D = System.Math.Sqrt(X ^ 2 + Y ^ 2)

        End If
        If x1 > x2 And y1 < y2 Then
            X = x1 - x2
            Y = y2 - y1
            X = System.Math.Abs(X)
            Y = System.Math.Abs(Y)
            D = System.Math.Sqrt(X ^ 2 + Y ^ 2)
        End If
        If x1 > x2 And y1 > y2 Then
            X = x1 - x2
            Y = y1 - y2
            X = System.Math.Abs(X)
            Y = System.Math.Abs(Y)
            D = System.Math.Sqrt(X ^ 2 + Y ^ 2)

        End If
        If x1 < x2 And y1 > y2 Then
            X = x2 - x1
            Y = y1 - y2
            X = System.Math.Abs(X)
            Y = System.Math.Abs(Y)
            D = System.Math.Sqrt(X ^ 2 + Y ^ 2)

        End If
        ' When the points share a y or an x coordinate, the distance is just the absolute
        ' difference on the other axis; for example, (1,2) to (6,2) gives 5.
        If x1 < x2 And y1 = y2 Then
            X = x2 - x1
            X = System.Math.Abs(X)
            D = X
        End If
        If x1 = x2 And y1 < y2 Then
            Y = y2 - y1
            Y = System.Math.Abs(Y)
            D = Y
        End If
        If x1 > x2 And y1 = y2 Then
            X = x1 - x2
            X = System.Math.Abs(X)
            D = X
        End If
        If x1 = x2 And y1 > y2 Then
            Y = y1 - y2
            Y = System.Math.Abs(Y)
            D = Y
        End If
        Return D
    End Function
    ''' <summary>
    ''' Puts entp at distance LenG from cp along angle ang in radians. It takes the size of each
    ''' offset from Cos and Sin and chooses its sign by the quadrant the angle falls in. For
    ''' example, cp (0,0), ang 3 * PI / 4 and LenG Sqrt(2) fall in the second range, so entp becomes
    ''' (-1, 1). An angle below 0 or above 2 * PI matches no test and leaves entp as the caller
    ''' passed it.
    ''' </summary>
    Public Sub CalcPolor(ByVal cp As Vector, ByVal ang As Double, ByVal LenG As Double, ByRef entp As Vector)

        '０度から 90度未満の場合
        If 0 <= ang And ang < PI / 2 Then
            ' Both offsets are positive in the first quadrant, so the cosine and sine terms are
            ' taken as absolute values and added.
            entp.x = cp.x + System.Math.Abs(System.Math.Cos(ang) * LenG)
            entp.y = cp.y + System.Math.Abs(System.Math.Sin(ang) * LenG)
        End If
        ' 90度から 180度未満の場合
        If PI / 2 <= ang And ang < PI Then
            entp.x = cp.x - System.Math.Abs(System.Math.Cos(ang) * LenG)
            entp.y = cp.y + System.Math.Abs(System.Math.Sin(ang) * LenG)
        End If
        ' 180度から 270度未満の場合
        If PI <= ang And ang < PI * 3 / 2 Then
            entp.x = cp.x - System.Math.Abs(System.Math.Cos(ang) * LenG)
            entp.y = cp.y - System.Math.Abs(System.Math.Sin(ang) * LenG)
        End If
        ' 270度から 360度未満の場合
        If PI * 3 / 2 <= ang And ang <= 2 * PI Then
            ' The last range includes 2 * PI itself, so a full turn is handled as well as angles
            ' just short of it.
            entp.x = cp.x + System.Math.Abs(System.Math.Cos(ang) * LenG)
            entp.y = cp.y - System.Math.Abs(System.Math.Sin(ang) * LenG)
        End If
        '０度の場合
        If ang = 0 Then
            ' The exact-angle tests run after the range tests and overwrite their result, so
            ' points on an axis come out exact. For PI / 2, the range test alone would leave a
            ' tiny Cos residue in entp.x.
            entp.x = cp.x + LenG
            entp.y = cp.y
        End If
        ' 90度の場合
        If ang = PI / 2 Then
            entp.x = cp.x
            entp.y = cp.y + LenG
        End If
        ' 180度の場合
        If ang = PI Then
            entp.x = cp.x - LenG
            entp.y = cp.y
        End If
        ' 270度の場合
        If ang = PI * 3 / 2 Then
            entp.x = cp.x
            entp.y = cp.y - LenG
        End If
        ' 360度の場合
        If ang = 2 * PI Then
            entp.x = cp.x + LenG
            entp.y = cp.y
        End If

    End Sub

    ''' <summary>
    ''' Runs one drawing session. It validates the tier inputs, parses the tier settings and
    ''' switches to the drawing application, then repeats a pick-and-draw pass until a pick is not
    ''' completed. Each pass asks for the leader tip and then the balloon centre, draws a leader,
    ''' upper text, lower text, divider and circle in the chosen colours, and can replace them with
    ''' a symbol anchored at the tip. The application's defaults are pushed before the loop and
    ''' popped after it, and the automation objects are released at the end.
    ''' </summary>
    Private Sub DrawDatum()
        ' 変数の宣言
        Dim ln_ent As Long
        ' Upper-tier sequence settings, filled from strArrayT only when the upper tier is in
        ' sequence mode.
        Dim tNumFlag As Integer     '上段連番フラグ(0が英字)
        Dim tWide As Boolean     '上段全角
        Dim syMoji As String     '上段文字列
        Dim tKeta As Integer     '上段連番桁数
        Dim tStart As Long       '上段連番開始数値
        Dim tStep As Long        '上段連番インクリメント
        Dim LT As Long           '上段英字送り
        ' Lower-tier sequence settings, filled from strArrayU in the same way when the lower tier
        ' is in sequence mode.
        Dim bNumFlag As Integer     '下段連番フラグ(0が英字)
        Dim bWide As Boolean     '下段全角
        Dim scMoji As String     '下段文字列
        Dim bKeta As Integer     '下段連番桁数
        Dim bStart As Long       '下段連番開始数値
        Dim bStep As Long        '下段連番インクリメント
        Dim LU As Long           '下段英字送り
        Dim hn_scale As Double
        ' Only indexes 0 and 1 of the point arrays are used, as x and y. The late-bound pick calls
        ' return the picked coordinates through the elements passed to them.
        Dim pCenter(2) As Double   '点データ変数
        Dim pLine() As Double
        Dim iColor As Integer
        Dim iCount As Integer
        Dim J As Integer
        Dim iPterColor, LineStyle As Integer
        Dim iLayer As Integer
        Dim Ret, tCode, bCode As Integer
        Dim cNowConst As Boolean
        Dim iTxtColor, iPterPen, iPen, iTxtPen As Integer
        Dim tLetter, bLetter As Long
        Dim Sm As Double
        Dim dHalf As Double
        Dim pTip(2) As Double
        Dim myPos(2), myPos2(2) As Double
        Dim VecmyPos(2), VecmyPos2(2) As Double
        Dim VecP1, VecP2, VecMidP, pV2 As Vector
        Dim LenG, ang As Double
        Dim SplitArrayT() As String
        Dim SplitArrayU() As String
        '
        Dim bTop As Boolean   '上段選択チェックボックスの状態をbool値で取得
        Dim bLow As Boolean   '下段選択チェックボックスの状態をbool値で取得
        Dim dMarkSize As Double   ' マーカーサイズ

        Dim tStr As String '上TEXT文字列
        Dim aZF As Boolean 'TEXTに英字があった場合 True

        Dim bStr As String '下TEXT文字列
        Dim bZF As Boolean 'BOTTOM TEXTに英字があった場合 True
        Dim tBracket As Boolean ' 上段括弧付き送り
        Dim bBracket As Boolean ' 下段括弧付き送り

        Dim tPre As String ' 上段前タグ
        Dim bPre As String ' 下段前タグ
        Dim tPost As String ' 上段後タグ
        Dim bPost As String ' 下段後タグ

        Dim dSymb() As Double
        Dim iSYDpath As String
        Dim iSYDfile As String

        tStr = ""
        bStr = ""

        'グループボックス「上段表示」の選択チェックボックスの状態を bTop変数に取得する
        bTop = Option1_0.Checked

        'グループボックス「下段グループ」の選択チェックボックスの状態を bLow変数に取得する
        bLow = Option2_0.Checked

        ' When Option1_0 is not checked, the tier uses the fixed text from Text1. The text is
        ' checked here, before anything is drawn, and is then reused unchanged for every balloon,
        ' because the loop only rebuilds tStr in sequence mode.
        If bTop = False Then
            'データムの文字列が空白であれば入力エラーを出力
            'フォーカスを上段文字列に移動
            If Trim(Text1.Text) = "" Then
                Ret = MsgBox("文字列を入力してください", MsgBoxStyle.Critical, "データムターゲット")
                Text1.Focus()
                Exit Sub
            Else
                tStr = Text1.Text
            End If
        End If

        ' Applies the same check to the lower tier and Text2. A blank text stops the run before
        ' the application is touched, and focus goes to the box that needs input.
        If bLow = False Then
            'データムの文字列が空白であれば入力エラーを出力
            'フォーカスを下段文字列に移動
            If Trim(Text2.Text) = "" Then
                Ret = MsgBox("文字列を入力してください", MsgBoxStyle.Critical, "データムターゲット")
                Text2.Focus()
                Exit Sub
            Else
                bStr = Text2.Text
            End If
        End If

        ' The text is converted implicitly to Double; MakrSize_Leave has already kept it numeric
        ' and between 1.0E-6 and 100000.
        dMarkSize = MakrSize.Text 'マーカーサイズを Double型に取得

        syMoji = ""
        tPre = ""
        tPost = ""

        ' Parsing happens once per run, so edits made through fmSetup take effect on the next OK.
        ' Fields 0 to 9 must all be present; the default string has eleven, the last one empty.
        If bTop Then
            '上段連番設定の読み込み
            SplitArrayT = strArrayT.Split(","c)
            tNumFlag = CInt(SplitArrayT(0))
            tStart = CInt(SplitArrayT(1))
            tStep = CInt(SplitArrayT(2))
            tKeta = CInt(SplitArrayT(3))
            ' The integer field is converted to Boolean, so any nonzero value switches full-width
            ' output on; the bracket flag in field 7 works the same way.
            tWide = CInt(SplitArrayT(4))
            syMoji = SplitArrayT(5)
            LT = CInt(SplitArrayT(6))
            tBracket = CInt(SplitArrayT(7))
            tPre = SplitArrayT(8)
            tPost = SplitArrayT(9)
            ' Reduces the letter step to one turn of the alphabet, so a step of 27 behaves like 1.
            LT = LT Mod 26
            ' Only the last character can become the running letter. An empty syMoji has none, so
            ' tLetter stays 0 and no letter runs.
            If syMoji <> "" Then tLetter = Asc(syMoji.Substring(syMoji.Length - 1, 1))
            aZF = False
            ' Half-width capitals 65 to 90 set the base code to 65 and turn tLetter into an offset
            ' from 0 to 25; the next test handles lower case the same way with base 97.
            If tLetter >= 65 And tLetter <= 90 Then
                tLetter = tLetter - 65
                tCode = 65
                aZF = True
            End If
            ' After a match above, tLetter is 0 to 25, which is below 97, so this test cannot match a
            ' second time.
            If tLetter >= 97 And tLetter <= 122 Then
                tLetter = tLetter - 97
                tCode = 97
                aZF = True
            End If
            ' Full-width letters are compared against Asc of the full-width bounds themselves, so
            ' the test and the base code stay in the same encoding as tLetter.
            If tLetter >= Asc("ａ") And tLetter <= Asc("ｚ") Then
                tLetter = tLetter - Asc("ａ")
                tCode = Asc("ａ")
                aZF = True
            End If
            If tLetter >= Asc("Ａ") And tLetter <= Asc("Ｚ") Then
                tLetter = tLetter - Asc("Ａ")
                tCode = Asc("Ａ")
                aZF = True
            End If
            If aZF = True Then
                ' The trailing letter is removed here and rebuilt on every pass from tCode plus an
                ' offset, so the text before it stays fixed. Example: text "A1B" with letter step
                ' 1 gives A1B, A1C, ... A1Z, then A1A.
                syMoji = syMoji.Substring(0, syMoji.Length - 1)
            End If
        End If

        scMoji = ""
        bPre = ""
        bPost = ""

        ' The lower-tier settings are parsed exactly like the upper tier, from strArrayU into the
        ' b-prefixed variables, with the same letter detection and the same removal of the
        ' trailing letter.
        If bLow Then
            '下段連番設定の読み込み
            SplitArrayU = strArrayU.Split(","c)
            bNumFlag = CInt(SplitArrayU(0))
            bStart = CInt(SplitArrayU(1))
            bStep = CInt(SplitArrayU(2))
            bKeta = CInt(SplitArrayU(3))
            bWide = CInt(SplitArrayU(4))
            scMoji = SplitArrayU(5)
            LU = CInt(SplitArrayU(6))
            bBracket = CInt(SplitArrayU(7))
            bPre = SplitArrayU(8)
            bPost = SplitArrayU(9)
            LU = LU Mod 26
            If scMoji <> "" Then bLetter = Asc(scMoji.Substring(scMoji.Length - 1, 1))
            bZF = False
            If bLetter >= 65 And bLetter <= 90 Then
                bLetter = bLetter - 65
                bCode = 65
                bZF = True
            End If
            If bLetter >= 97 And bLetter <= 122 Then
                bLetter = bLetter - 97
                bCode = 97
                bZF = True
            End If
            If bLetter >= Asc("ａ") And bLetter <= Asc("ｚ") Then
                bLetter = bLetter - Asc("ａ")
                bCode = Asc("ａ")
                bZF = True
            End If
            If bLetter >= Asc("Ａ") And bLetter <= Asc("Ｚ") Then
                bLetter = bLetter - Asc("Ａ")
                bCode = Asc("Ａ")
                bZF = True
            End If
            If bZF = True Then
                scMoji = scMoji.Substring(0, scMoji.Length - 1)
            End If
        End If

        'フォームを非表示にする。
        Me.Visible = False

        '図面オブジェクトの取得
        AppObj = GetAppObject()
        ' The objects are fetched again here rather than reused, because the end of each run sets
        ' them to Nothing.
        AppObj.Visible = True
        DocObj = AppObj.ActiveDocument
        DbObj = DocObj.DB

        ' MDRAF 操作可能チェック
        If AppObj.cmdEnable = False Then
            ' This exit comes before PushDefStat, so there is no saved state to pop; btn_ok_Click
            ' shows the form again after the return.
            Ret = MsgBox("コマンドを実行できません。", MsgBoxStyle.Critical, "データムターゲット")
            Exit Sub
        End If

        '-----------------------------------------------------------------------
        iCount = 0
        ' Saves the application's default drawing state so that PopDefStat after the loop can
        ' restore it. The values read next are the ones each pass resets to.
        Ret = DbObj.PushDefStat
        iLayer = DbObj.DefLayer
        iColor = DbObj.DefColor
        LineStyle = DbObj.DefLineStyle
        iPen = DbObj.DefPen
        cNowConst = DbObj.DefConst
        iPterColor = DbObj.DefPterColor
        iPterPen = DbObj.DefPterPen
        iTxtColor = DbObj.DefPTxtColor
        iTxtPen = DbObj.DefPTxtPen


        ' Scale factor used to turn the marker size into drawing units. The text offsets, the
        ' divider length and the circle radius are all divided by it.
        Sm = DbObj.GetEnvPscale()
        Ret = DbObj.SetDefSTRota(0)

        ' Places one symbol per pass. iCount is the zero-based count of symbols already placed and
        ' drives the numbering of both tiers.
        Do
            ' 初期化値の設定
            DbObj.DefLayer = iLayer
            ' Each pass starts from the layer, line style, pen and construction setting captured
            ' before the loop, because the previous pass left the pen at iPterPen and the line
            ' style at 1.
            DbObj.DefLineStyle = LineStyle
            DbObj.DefPen = iPen
            DbObj.DefConst = cNowConst

            If bTop Then

                If tNumFlag <> 0 Then '上段が連番なら
                    '2015/1/19 add 桁設定
                    tStr = Trim(Str(tStart + iCount * tStep))

                    ' Pads the number with leading zeros up to tKeta characters. For example,
                    ' start 1, step 2 and 3 digits give "001" on pass 0 and "003" on pass 1. When
                    ' the number is already tKeta characters or longer, or tKeta is 0, the loop
                    ' runs zero times. Str puts a leading space before a positive number, and Trim
                    ' removes it first.
                    For J = 1 To tKeta - Len(tStr)
                        tStr = "0" & tStr
                    Next

                    ' Converts the digits to full-width characters after padding, so the zeros are
                    ' widened too.
                    If tWide = True Then
                        tStr = StrConv(tStr, VbStrConv.Wide)
                    End If


                Else

                    tStr = ""
                    If aZF = True Then
                        ' Example with tCode 65, tLetter 1 and LT 1: pass 0 gives Chr(66), and pass 25
                        ' gives (1 + 25) Mod 26 = 0, so Chr(65) wraps back to the first letter. If
                        ' the text had no trailing letter, only syMoji is written and it repeats
                        ' on every pass.
                        tStr = Chr(tCode + (tLetter + iCount * LT) Mod 26)
                    End If
                    ' Any fixed text left after the trailing letter was removed goes in front of
                    ' the rebuilt letter.
                    tStr = syMoji & tStr
                End If

                ' The tags wrap the finished number or text; for example, tPre "(", tPost ")" and
                ' number 3 give "(3)".
                If tBracket = True Then
                    tStr = tPre & tStr & tPost
                End If
            End If


            ' The lower tier builds bStr from iCount by the same rules as the upper tier, so both
            ' tiers advance together, one step per placed balloon.
            If bLow Then

                If bNumFlag <> 0 Then '下段が連番なら
                    '2015/1/19 add 桁設定
                    bStr = Trim(Str(bStart + iCount * bStep))
                    For J = 1 To bKeta - Len(bStr)
                        bStr = "0" & bStr
                    Next


                    If bWide = True Then
                        bStr = StrConv(bStr, VbStrConv.Wide)
                    End If


                Else

                    bStr = ""
                    If bZF = True Then
                        bStr = Chr(bCode + (bLetter + iCount * LU) Mod 26)
                    End If
                    bStr = scMoji & bStr
                End If

                If bBracket = True Then
                    bStr = bPre & bStr & bPost

                End If
            End If


            ' 図形の作成
            WisemanSetStber("始点を指示", "バルーンの始点を指示してください", "データムターゲット", "データムターゲット")
            ' Any return other than 1 ends the loop, including a cancelled pick, and leaves iCount
            ' unchanged.
            Ret = DocObj.OpGetPoint(pTip(0), pTip(1))
            ' Exiting here leaves Ret as the pick result, which the code after the loop tests.
            If Ret <> 1 Then
                Exit Do
            End If
            WisemanSetStber("配置点を指示", "バルーンの配置点を指示してください", "データムターゲット", "データムターゲット")
            ' This pick is given the tip just chosen as its first point and returns the balloon
            ' centre in pCenter(0) and pCenter(1). A result other than 1 ends the session the same
            ' way as the first pick.
            Ret = DocObj.OpGetRubber(pTip(0), pTip(1), pCenter(0), pCenter(1))

            If Ret <> 1 Then
                Exit Do
            End If

            'データの入力を行うタイミング/ここでやる
            DbObj.SetUndoMode(1)
            'バルーン作成１
            DbObj.DefPen = iTxtPen
            ' pLine holds the leader as x,y pairs. Only the first four slots are filled, and
            ' putLlin is told there are 2 points.
            ReDim pLine(10)
            ' This is the same scale call as Sm before the loop. The leader trim below uses this
            ' value, while the text, divider and circle use Sm.
            hn_scale = DbObj.GetEnvPscale()
            VecP1.x = pCenter(0) '始点
            VecP1.y = pCenter(1) '始点
            VecP2.x = pTip(0) '終点
            VecP2.y = pTip(1) '終点

            ang = Getangle(pCenter(0), pCenter(1), pTip(0), pTip(1))
            LenG = GetDistance(pCenter(0), pCenter(1), pTip(0), pTip(1))

            ' pV2 lies dHalf, the circle's radius, from the centre towards the tip, so the leader
            ' runs from the tip to the circle. Example: centre (0,0), tip (10,0), size 4 and scale 1
            ' give dHalf 2, ratio 0.2 and pV2 (2,0), so the leader runs from (10,0) to (2,0).
            dHalf = dMarkSize / 2 / hn_scale
            VecMidP = mdsVclcSubVec(VecP2, VecP1)
            VecMidP = mdsVclcMulVec(dHalf / LenG, VecMidP)
            pV2 = mdsVclcAddVec(VecMidP, VecP1)
            pLine(0) = pTip(0)
            pLine(1) = pTip(1)
            pLine(2) = pV2.x
            pLine(3) = pV2.y
            iColorEx = DbObj.DefPterColorEx
            ' The leader takes the chosen line colour through DefPterColorEx, and the previous
            ' setting is put back right after the line is created.
            DbObj.DefPterColorEx = G_DEF_COLOR_Line

            ' ラインの描画
            ln_ent = DbObj.putLlin(pLine, 2)
            ' 選択集合,属性の設定
            DbObj.SelOnEnt(ln_ent)
            DbObj.DefPterColorEx = iColorEx

            ' 文字位置の設定
            myPos(0) = pCenter(0)
            ' The upper text sits a quarter of the marker size above the centre and the lower text
            ' a quarter below. For example, size 10 and scale 2 give an offset of 1.25, so the
            ' texts go at centre y plus 1.25 and minus 1.25.
            myPos(1) = pCenter(1) + (dMarkSize / 4 / Sm)
            myPos2(0) = pCenter(0)
            myPos2(1) = pCenter(1) - (dMarkSize / 4 / Sm)

            ' The justification is set before both texts are created so that they share it.
            Ret = DbObj.SetDefJust(5)
            DbObj.SetUndoMode(0)
            'バルーン作成２
            iColorEx = DbObj.DefColorEx
            ' Both texts use the text colour. The previous colour setting is kept in iColorEx and
            ' restored after the second text.
            DbObj.DefColorEx = G_DEF_COLOR_Moji

            ln_ent = DbObj.putText(myPos, tStr)

            DbObj.SelOnEnt(ln_ent)

            DbObj.SetUndoMode(0)
            ' The lower text is placed even when bStr is empty, just as the upper text is with an
            ' empty tStr.
            ln_ent = DbObj.putText(myPos2, bStr)

            DbObj.SelOnEnt(ln_ent)
            DbObj.DefColorEx = iColorEx

            'バルーン作成３
            VecmyPos(0) = pCenter(0) + (dMarkSize / 2 / Sm)
            ' The divider runs horizontally through the centre from one side of the circle to the
            ' other, half the marker size each way. For example, size 10 and scale 1 give a line
            ' from centre x plus 5 to centre x minus 5.
            VecmyPos(1) = pCenter(1)
            VecmyPos2(0) = pCenter(0) - (dMarkSize / 2 / Sm)
            VecmyPos2(1) = pCenter(1)

            ' The divider and circle share pen iPterPen and the leader colour. The leader itself
            ' used pen iTxtPen, set at the start of the pass.
            DbObj.DefPen = iPterPen

            ' Line style 1 is set for the divider and circle only; the next pass resets it to the
            ' captured LineStyle.
            DbObj.DefLineStyle = 1
            DbObj.SetUndoMode(0)
            iColorEx = DbObj.DefColorEx

            DbObj.DefColorEx = G_DEF_COLOR_Line

            ' The divider and circle take the line colour through DefColorEx, while the leader
            ' used DefPterColorEx.
            ln_ent = DbObj.putLine(VecmyPos(0), VecmyPos(1), VecmyPos2(0), VecmyPos2(1))
            DbObj.SelOnEnt(ln_ent)

            'バルーン作成４
            ln_ent = DbObj.putcircle(pCenter(0), pCenter(1), dMarkSize / 2 / Sm)

            ' The circle's radius, half the marker size over Sm, matches the divider's half
            ' length, so the divider ends on the circle. Each entity of the pass has been added to
            ' the selection by SelOnEnt.
            DbObj.SelOnEnt(ln_ent)
            DbObj.DefColorEx = iColorEx

            'ブロック化

            iSYDpath = ""
            ' When the check box is ticked, SaveSymb writes a temporary symbol file with the tip
            ' as base point, and CmdSDel is called. putSymb then places that file at the same
            ' point with scale 1.0 and angle 0.0, and Kill removes the file.
            If chkSymbol.CheckState = CheckState.Checked Then
                ReDim dSymb(2)
                iSYDpath = System.IO.Path.GetTempPath
                ' Joins the temporary folder and the file name with exactly one backslash, whether
                ' or not GetTempPath already ends in one.
                If Not iSYDpath.EndsWith("\") Then
                    iSYDfile = iSYDpath & "\DatumEx.SYD"
                Else
                    iSYDfile = iSYDpath & "DatumEx.SYD"
                End If
                dSymb(0) = pLine(0)
                dSymb(1) = pLine(1)

                Ret = DocObj.SaveSymb(iSYDfile, dSymb, False)

                DbObj.CmdSDel()
                DbObj.putSymb(iSYDfile, dSymb, 1.0, 0.0, 0, True)
                Kill(iSYDfile)

            End If

            ' Clearing the selection at the end of each pass keeps the next pass's SelOnEnt calls,
            ' and its symbol step, limited to that pass's entities.
            DbObj.SelOffAll() ' 選択集合を解除 
            DocObj.ReDrawAll() ' 再描画
            DbObj.SetUndoMode(1)

            ' The count rises only after a balloon is complete, so a cancelled pick never advances
            ' the numbering.
            iCount = iCount + 1

        Loop

        ' A pick result of 0 leads to OpToDefault; other results that ended the loop skip it.
        If Ret = 0 Then
            DocObj.OpToDefault()

        End If

        ' Re-enables the application, then restores the defaults pushed before the loop.
        AppObj.Enable = True
        Ret = DbObj.PopDefStat

        ' Releases the automation references; the next run or GetAppObj call fetches them again.
        DbObj = Nothing
        DocObj = Nothing
        AppObj = Nothing

    End Sub


    ''' <summary>
    ''' Enables the application for picking, hides the form and runs the drawing session. It then
    ''' disables the application again and shows the form for the next set of balloons. The form
    ''' stays open, so settings changed between runs are kept.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        MdrafEnable(True)

        Me.Hide()

        DrawDatum()
        MdrafEnable(False)

        Me.Show()

    End Sub

    Private Sub btn_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_can.Click

        ' Re-enables the application before closing, because the form keeps it disabled while
        ' open. Closing then raises fmMain_FormClosed, which saves the settings.
        MdrafEnable(True)
        Me.Close()

    End Sub
    ''' <summary>
    ''' Returns the full path of strFileName inside the folder stored as the StylePath value of the
    ''' first application key found under HKEY_CURRENT_USER. Four per-version keys are tried from
    ''' newest to oldest, and the first one that exists wins even if it lacks StylePath. The result
    ''' is "" when no key exists or StylePath is missing. RpSysPath keeps the folder that was read.
    ''' </summary>
    Public Function GetAppFile(ByVal strFileName As String) As String
        Dim skey As Microsoft.Win32.RegistryKey
        Dim strAppPath As String
        Dim bMgetB As Boolean = False

        '**************
        '2014
        '**************
        skey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Sybelix\Spirit\2014\General", False)

        '2014が無い場合は、2013
        If skey Is Nothing Then
            bMgetB = True
            skey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Sybelix\Spirit\2013\General", False)
        End If

        '2013が無い場合は、2012
        If skey Is Nothing Then
            skey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Sybelix\Spirit\2012\General", False)
        End If

        '2012が無い場合は、2011
        If skey Is Nothing Then
            skey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Sybelix\Spirit\2011\General", False)
        End If

        If skey Is Nothing Then
            Return ""
        End If

        '----- StylePath の内容を読み込む -----
        RpSysPath = skey.GetValue("StylePath")
        If RpSysPath Is Nothing Then
            skey.Close()
            Return ""
        End If
        skey.Close()

        ' The folder and file name are joined with a backslash without checking whether StylePath
        ' already ends in one.
        strAppPath = RpSysPath & "\" & strFileName
        Return strAppPath

    End Function

    ''' <summary>
    ''' Saves the dialog state to section "2BAL" of DrawEx.ini so that fmMain_Load can restore it
    ''' next time; each key written here is read back under the same name.
    ''' </summary>
    Private Sub fmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        'フォームの終了時の処理
        'Windows APIを使ってコントロールの設定値を
        'バックアップする。
        Dim lngRet As Boolean
        'オプション１の状態をINIファイルに書き込む
        Dim tValue As String
        ' Option buttons are stored as "1" or "0", which Load compares with "1" to decide which
        ' button of the pair to check.
        If Option1_0.Checked = True Then
            tValue = "1"
        Else
            tValue = "0"
        End If
        lngRet = WritePrivateProfileString("2BAL", "Opt1", tValue, GetAppFile("DrawEx.ini"))

        If Option2_0.Checked = True Then
            tValue = "1"
        Else
            tValue = "0"
        End If
        lngRet = WritePrivateProfileString("2BAL", "Opt2", tValue, GetAppFile("DrawEx.ini"))

        ' The tier texts are saved even while their text boxes are disabled, so a text survives a
        ' switch to sequence mode and back.
        tValue = Text1.Text
        lngRet = WritePrivateProfileString("2BAL", "TextU", tValue, GetAppFile("DrawEx.ini"))

        tValue = Text2.Text
        lngRet = WritePrivateProfileString("2BAL", "TextD", tValue, GetAppFile("DrawEx.ini"))

        tValue = MakrSize.Text
        lngRet = WritePrivateProfileString("2BAL", "SIZE", tValue, GetAppFile("DrawEx.ini"))

        ' The sequence settings are saved exactly as fmSetup returned them; DrawDatum's parser is
        ' the only code here that reads their fields.
        lngRet = WritePrivateProfileString("2BAL", "Bal2T", strArrayT, GetAppFile("DrawEx.ini"))

        lngRet = WritePrivateProfileString("2BAL", "Bal2U", strArrayU, GetAppFile("DrawEx.ini"))
        '
        tValue = chkSymbol.CheckState
        lngRet = WritePrivateProfileString("2BAL", "ChSymb", tValue, GetAppFile("DrawEx.ini"))

        '色
        tValue = G_DEF_COLOR_Line
        lngRet = WritePrivateProfileString("2BAL", "LColor", tValue, GetAppFile("DrawEx.ini"))

        tValue = G_DEF_COLOR_Moji
        lngRet = WritePrivateProfileString("2BAL", "TColor", tValue, GetAppFile("DrawEx.ini"))

    End Sub
    ''' <summary>
    ''' Restores the dialog from DrawEx.ini, fills both colour combo boxes, disables the drawing
    ''' application while the form is open, and keeps the form above other windows. Each read passes
    ''' a default that applies when the key or the file is missing.
    ''' </summary>
    Private Sub fmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'フォームを前面に表示する
        ' Windows APIを使ってINIファイルの設定値をコントロールに復元する
        Dim lngRet As Integer   '文字列数の変数
        Dim tmpName As String
        Dim stValue As String
        StartPosition = FormStartPosition.CenterScreen
        ' Buffer for every read below. nSize 255 leaves room for the terminator, so at most 254
        ' characters are returned, matching the 254-character limit on Text1 and Text2. The ANSI
        ' call counts bytes, so double-byte text returns fewer characters than lngRet, and the
        ' texts are also cut at the NUL that ends the value.
        tmpName = New String(" "c, 255)
        '上段データのオプション選択(2015/1/16 add)
        lngRet = GetPrivateProfileString("2BAL", "Opt1", "1", tmpName, 255, GetAppFile("DrawEx.ini"))
        ' A missing Opt1 key yields the default "1", which checks the sequence option; any other
        ' stored value checks the fixed-text option.
        stValue = tmpName.Substring(0, lngRet)
        If stValue = "1" Then
            Option1_0.Checked = True
        Else
            Option1_1.Checked = True
        End If
        '下段データのオプション選択(2015/1/16 add)
        lngRet = GetPrivateProfileString("2BAL", "Opt2", "1", tmpName, 255, GetAppFile("DrawEx.ini"))
        stValue = tmpName.Substring(0, lngRet)
        If stValue = "1" Then
            Option2_0.Checked = True
        Else
            Option2_1.Checked = True
        End If


        '上段文字列TEXTボックスの取得
        '残しておけば備忘録から取得した文字列を引き継ぐ
        lngRet = GetPrivateProfileString("2BAL", "TextU", "1", tmpName, 255, GetAppFile("DrawEx.ini"))
        ' Splitting on the NUL character keeps only the text before the first terminator left in
        ' the buffer. A missing key gives the text "1".
        Text1.Text = Split(tmpName.Substring(0, lngRet), vbNullChar)(0)

        '下段文字列TEXTボックスの取得
        '残しておけば備忘録から取得した文字列を引き継ぐ
        lngRet = GetPrivateProfileString("2BAL", "TextD", "1", tmpName, 255, GetAppFile("DrawEx.ini"))
        Text2.Text = Split(tmpName.Substring(0, lngRet), vbNullChar)(0)

        '-----------------------------------------------------------------------------------
        'マーカーSize TEXTボックスの取得（2015/1/16 add）
        '残しておけばINIファイルから取得した文字列を引き継ぐ
        '-----------------------------------------------------------------------------------
        lngRet = GetPrivateProfileString("2BAL", "SIZE", "10", tmpName, 255, GetAppFile("DrawEx.ini"))
        ' The size is used as read, without the checks in MakrSize_Leave, and is also kept in
        ' strMsize as the fallback for later invalid entries.
        MakrSize.Text = tmpName.Substring(0, lngRet)
        strMsize = MakrSize.Text

        '-----------------------------------------------------------------------------------
        '上段条件設定の取得（2015/1/16 add）
        '残しておけばINIファイルから取得した文字列を引き継げる
        '-----------------------------------------------------------------------------------
        lngRet = GetPrivateProfileString("2BAL", "Bal2T", "1,1,1,0,0,65,1,0,,,", tmpName, 255, GetAppFile("DrawEx.ini"))
        ' The defaults give plain numbering that starts at 1 with step 1, with no padding,
        ' full-width or brackets. Field 5 holds the text "65", which numbering mode does not use.
        strArrayT = Split(tmpName.Substring(0, lngRet), vbNullChar)(0)

        '-----------------------------------------------------------------------------------
        '下段条件設定の取得（2015/1/16 add）
        '残しておけばINIファイルから取得した文字列を引き継げる
        '-----------------------------------------------------------------------------------
        lngRet = GetPrivateProfileString("2BAL", "Bal2U", "1,1,1,0,0,65,1,0,,,", tmpName, 255, GetAppFile("DrawEx.ini"))
        strArrayU = Split(tmpName.Substring(0, lngRet), vbNullChar)(0)

        'ブロック化
        lngRet = GetPrivateProfileString("2BAL", "ChSymb", "0", tmpName, 255, GetAppFile("DrawEx.ini"))
        stValue = tmpName.Substring(0, lngRet)
        ' Only "1" ticks the symbol check box, which matches the value FormClosed writes for a
        ' checked box.
        If stValue = "1" Then
            chkSymbol.Checked = True
        Else
            chkSymbol.Checked = False
        End If
        '線色
        lngRet = GetPrivateProfileString("2BAL", "LColor", "1", tmpName, 255, GetAppFile("DrawEx.ini"))
        ' The stored string is converted implicitly to Integer, so a value that is not a number
        ' makes the conversion throw during Load.
        G_DEF_COLOR_Line = tmpName.Substring(0, lngRet)
        '文字色
        lngRet = GetPrivateProfileString("2BAL", "TColor", "1", tmpName, 255, GetAppFile("DrawEx.ini"))
        G_DEF_COLOR_Moji = tmpName.Substring(0, lngRet)

        ' Owner drawing lets CmbLineColor_DrawItem paint a colour swatch for each entry, and the
        ' drop-down list style stops typed entries.
        CmbLineColor.DropDownStyle = ComboBoxStyle.DropDownList
        CmbLineColor.DrawMode = DrawMode.OwnerDrawFixed

        ' The first entry's label follows BW_MODE, as do its swatch in the DrawItem handler and
        ' the colour GET_COLOR2 returns for number 1.
        If BW_MODE = False Then
            CmbLineColor.Items.Add("白")
        Else
            CmbLineColor.Items.Add("黒")
        End If
        CmbLineColor.Items.Add("赤")
        CmbLineColor.Items.Add("緑")
        CmbLineColor.Items.Add("黄")
        CmbLineColor.Items.Add("青")
        CmbLineColor.Items.Add("紫")
        CmbLineColor.Items.Add("水")
        CmbLineColor.Items.Add("グレー")
        CmbLineColor.Items.Add("暗赤")
        CmbLineColor.Items.Add("暗緑")
        CmbLineColor.Items.Add("暗黄")
        CmbLineColor.Items.Add("暗青")
        CmbLineColor.Items.Add("暗紫")
        CmbLineColor.Items.Add("暗水")
        CmbLineColor.Items.Add("薄グレー")
        CmbLineColor.Items.Add("濃グレー")
        ' Index 16 is not a colour but the entry that opens fmCOLOR_DLG; indexes 0 to 15 map to
        ' colour numbers 1 to 16.
        CmbLineColor.Items.Add("色選択")

        ' Colour numbers 1 to 16 select their fixed entry at the number minus 1, so 5 selects
        ' index 4. Larger numbers add the eighteenth entry, record the number in CL_17_Line and
        ' select index 17. Setting SelectedIndex raises SelectedIndexChanged, which copies
        ' CL_17_Line back into G_DEF_COLOR_Line.
        If G_DEF_COLOR_Line <= 16 Then
            CmbLineColor.SelectedIndex = G_DEF_COLOR_Line - 1
        Else
            CmbLineColor.Items.Add("選択色")
            CL_17_Line = G_DEF_COLOR_Line
            CmbLineColor.SelectedIndex = 17
        End If

        CmbMojiColor.DropDownStyle = ComboBoxStyle.DropDownList
        CmbMojiColor.DrawMode = DrawMode.OwnerDrawFixed

        If BW_MODE = False Then
            CmbMojiColor.Items.Add("白")
        Else
            CmbMojiColor.Items.Add("黒")
        End If
        CmbMojiColor.Items.Add("赤")
        CmbMojiColor.Items.Add("緑")
        CmbMojiColor.Items.Add("黄")
        CmbMojiColor.Items.Add("青")
        CmbMojiColor.Items.Add("紫")
        CmbMojiColor.Items.Add("水")
        CmbMojiColor.Items.Add("グレー")
        CmbMojiColor.Items.Add("暗赤")
        CmbMojiColor.Items.Add("暗緑")
        CmbMojiColor.Items.Add("暗黄")
        CmbMojiColor.Items.Add("暗青")
        CmbMojiColor.Items.Add("暗紫")
        CmbMojiColor.Items.Add("暗水")
        CmbMojiColor.Items.Add("薄グレー")
        CmbMojiColor.Items.Add("濃グレー")
        CmbMojiColor.Items.Add("色選択")

        ' The text colour combo follows the same rules, with CL_17_Moji and G_DEF_COLOR_Moji.
        If G_DEF_COLOR_Moji <= 16 Then
            CmbMojiColor.SelectedIndex = G_DEF_COLOR_Moji - 1
        Else
            CmbMojiColor.Items.Add("選択色")
            CL_17_Moji = G_DEF_COLOR_Moji
            CmbMojiColor.SelectedIndex = 17
        End If

        ' Keeps the drawing application disabled while this form waits for input; OK enables it
        ' for a run, and Cancel enables it before closing.
        MdrafEnable(False)

        ' SetWindowPos with HWND_TOPMOST keeps the form above other windows. SWP_NOMOVE and
        ' SWP_NOSIZE make it ignore the zero position and size arguments.
        SetWindowPos(Me.Handle.ToInt32(), MdMain.HWND_TOPMOST, 0, 0, 0, 0, _
         MdMain.SWP_NOMOVE Or MdMain.SWP_NOSIZE)

    End Sub

#Disable Warning BC42105 ' 関数にすべてのコード パスから値が返されるわけではありません

    ''' <summary>
    ''' Maps a colour number to a display Color. 1 gives white or black according to BW_MODE, 2 to
    ''' 249 give fixed colours, and 250 to 255 give greys whose shade depends on BW_MODE. 256 to 263
    ''' read user colours Color1 to Color8 from the colour INI file, and any other number falls back
    ''' to white or black. The DrawItem handlers call it for the custom entry's swatch.
    ''' </summary>
    Function GET_COLOR2(ByVal C_NO As Integer) As System.Drawing.Color

        Dim Ret As System.Drawing.Color

        Select Case C_NO
            Case 1
                If BW_MODE = False Then
                    Ret = System.Drawing.Color.White
                Else
                    Ret = System.Drawing.Color.Black
                End If

            Case 2
                Ret = System.Drawing.Color.Red

            Case 3
                Ret = System.Drawing.Color.Lime

            Case 4
                Ret = System.Drawing.Color.Yellow

            Case 5
                Ret = System.Drawing.Color.Blue

            Case 6
                Ret = System.Drawing.Color.Magenta

            Case 7
                Ret = System.Drawing.Color.Cyan

            ' From here to 249, each number has a fixed RGB triple written inline, and no value
            ' depends on settings.
            Case 8
                Ret = System.Drawing.Color.FromArgb(128, 128, 128)

            Case 9
                Ret = System.Drawing.Color.FromArgb(192, 192, 192)

            Case 10
                Ret = System.Drawing.Color.FromArgb(255, 0, 0)

            Case 11
                Ret = System.Drawing.Color.FromArgb(255, 127, 127)

            Case 12
                Ret = System.Drawing.Color.FromArgb(204, 0, 0)

            Case 13
                Ret = System.Drawing.Color.FromArgb(204, 102, 102)

            Case 14
                Ret = System.Drawing.Color.FromArgb(153, 0, 0)

            Case 15
                Ret = System.Drawing.Color.FromArgb(153, 76, 76)

            Case 16
                Ret = System.Drawing.Color.FromArgb(127, 0, 0)

            Case 17
                Ret = System.Drawing.Color.FromArgb(127, 63, 63)

            Case 18
                Ret = System.Drawing.Color.FromArgb(76, 0, 0)

            Case 19
                Ret = System.Drawing.Color.FromArgb(76, 38, 38)

            Case 20
                Ret = System.Drawing.Color.FromArgb(255, 63, 0)

            Case 21
                Ret = System.Drawing.Color.FromArgb(255, 159, 127)

            Case 22
                Ret = System.Drawing.Color.FromArgb(204, 51, 0)

            Case 23
                Ret = System.Drawing.Color.FromArgb(204, 127, 102)

            Case 24
                Ret = System.Drawing.Color.FromArgb(153, 38, 0)

            Case 25
                Ret = System.Drawing.Color.FromArgb(153, 95, 76)

            Case 26
                Ret = System.Drawing.Color.FromArgb(127, 31, 0)

            Case 27
                Ret = System.Drawing.Color.FromArgb(127, 79, 63)

            Case 28
                Ret = System.Drawing.Color.FromArgb(76, 19, 0)

            Case 29
                Ret = System.Drawing.Color.FromArgb(76, 47, 38)

            Case 30
                Ret = System.Drawing.Color.FromArgb(255, 127, 0)

            Case 31
                Ret = System.Drawing.Color.FromArgb(255, 191, 127)

            Case 32
                Ret = System.Drawing.Color.FromArgb(204, 102, 0)

            Case 33
                Ret = System.Drawing.Color.FromArgb(204, 153, 102)

            Case 34
                Ret = System.Drawing.Color.FromArgb(153, 76, 0)

            Case 35
                Ret = System.Drawing.Color.FromArgb(153, 114, 76)

            Case 36
                Ret = System.Drawing.Color.FromArgb(127, 63, 0)

            Case 37
                Ret = System.Drawing.Color.FromArgb(127, 95, 63)

            Case 38
                Ret = System.Drawing.Color.FromArgb(76, 38, 0)

            Case 39
                Ret = System.Drawing.Color.FromArgb(76, 57, 38)

            Case 40
                Ret = System.Drawing.Color.FromArgb(255, 191, 0)

            Case 41
                Ret = System.Drawing.Color.FromArgb(255, 223, 127)

            Case 42
                Ret = System.Drawing.Color.FromArgb(204, 153, 0)

            Case 43
                Ret = System.Drawing.Color.FromArgb(204, 178, 102)

            Case 44
                Ret = System.Drawing.Color.FromArgb(153, 114, 0)

            Case 45
                Ret = System.Drawing.Color.FromArgb(153, 133, 76)

            Case 46
                Ret = System.Drawing.Color.FromArgb(127, 95, 0)

            Case 47
                Ret = System.Drawing.Color.FromArgb(127, 111, 63)

            Case 48
                Ret = System.Drawing.Color.FromArgb(76, 57, 0)

            Case 49
                Ret = System.Drawing.Color.FromArgb(76, 66, 38)

            Case 50
                Ret = System.Drawing.Color.FromArgb(255, 255, 0)

            Case 51
                Ret = System.Drawing.Color.FromArgb(255, 255, 127)

            Case 52
                Ret = System.Drawing.Color.FromArgb(204, 204, 0)

            Case 53
                Ret = System.Drawing.Color.FromArgb(204, 204, 102)

            Case 54
                Ret = System.Drawing.Color.FromArgb(153, 153, 0)

            Case 55
                Ret = System.Drawing.Color.FromArgb(153, 153, 76)

            Case 56
                Ret = System.Drawing.Color.FromArgb(127, 127, 0)

            Case 57
                Ret = System.Drawing.Color.FromArgb(127, 127, 63)

            Case 58
                Ret = System.Drawing.Color.FromArgb(76, 76, 0)

            Case 59
                Ret = System.Drawing.Color.FromArgb(76, 76, 38)

            Case 60
                Ret = System.Drawing.Color.FromArgb(191, 255, 0)

            Case 61
                Ret = System.Drawing.Color.FromArgb(223, 255, 127)

            Case 62
                Ret = System.Drawing.Color.FromArgb(153, 204, 0)

            Case 63
                Ret = System.Drawing.Color.FromArgb(178, 204, 102)

            Case 64
                Ret = System.Drawing.Color.FromArgb(114, 153, 0)

            Case 65
                Ret = System.Drawing.Color.FromArgb(133, 153, 76)

            Case 66
                Ret = System.Drawing.Color.FromArgb(95, 127, 0)

            Case 67
                Ret = System.Drawing.Color.FromArgb(111, 127, 63)

            Case 68
                Ret = System.Drawing.Color.FromArgb(57, 76, 0)

            Case 69
                Ret = System.Drawing.Color.FromArgb(66, 76, 38)

            Case 70
                Ret = System.Drawing.Color.FromArgb(127, 255, 0)

            Case 71
                Ret = System.Drawing.Color.FromArgb(191, 255, 127)

            Case 72
                Ret = System.Drawing.Color.FromArgb(102, 204, 0)

            Case 73
                Ret = System.Drawing.Color.FromArgb(153, 204, 102)

            Case 74
                Ret = System.Drawing.Color.FromArgb(76, 153, 0)

            Case 75
                Ret = System.Drawing.Color.FromArgb(114, 153, 76)

            Case 76
                Ret = System.Drawing.Color.FromArgb(63, 127, 0)

            Case 77
                Ret = System.Drawing.Color.FromArgb(95, 127, 63)

            Case 78
                Ret = System.Drawing.Color.FromArgb(38, 76, 0)

            Case 79
                Ret = System.Drawing.Color.FromArgb(57, 76, 38)

            Case 80
                Ret = System.Drawing.Color.FromArgb(63, 255, 0)

            Case 81
                Ret = System.Drawing.Color.FromArgb(159, 255, 127)

            Case 82
                Ret = System.Drawing.Color.FromArgb(51, 204, 0)

            Case 83
                Ret = System.Drawing.Color.FromArgb(127, 204, 102)

            Case 84
                Ret = System.Drawing.Color.FromArgb(38, 153, 0)

            Case 85
                Ret = System.Drawing.Color.FromArgb(95, 153, 76)

            Case 86
                Ret = System.Drawing.Color.FromArgb(31, 127, 0)

            Case 87
                Ret = System.Drawing.Color.FromArgb(79, 127, 63)

            Case 88
                Ret = System.Drawing.Color.FromArgb(19, 76, 0)

            Case 89
                Ret = System.Drawing.Color.FromArgb(47, 76, 38)

            Case 90
                Ret = System.Drawing.Color.FromArgb(0, 255, 0)

            Case 91
                Ret = System.Drawing.Color.FromArgb(127, 255, 127)

            Case 92
                Ret = System.Drawing.Color.FromArgb(0, 204, 0)

            Case 93
                Ret = System.Drawing.Color.FromArgb(102, 204, 102)

            Case 94
                Ret = System.Drawing.Color.FromArgb(0, 153, 0)

            Case 95
                Ret = System.Drawing.Color.FromArgb(76, 153, 76)

            Case 96
                Ret = System.Drawing.Color.FromArgb(0, 127, 0)

            Case 97
                Ret = System.Drawing.Color.FromArgb(63, 127, 63)

            Case 98
                Ret = System.Drawing.Color.FromArgb(0, 76, 0)

            Case 99
                Ret = System.Drawing.Color.FromArgb(38, 76, 38)

            Case 100
                Ret = System.Drawing.Color.FromArgb(0, 255, 63)

            Case 101
                Ret = System.Drawing.Color.FromArgb(127, 255, 159)

            Case 102
                Ret = System.Drawing.Color.FromArgb(0, 204, 51)

            Case 103
                Ret = System.Drawing.Color.FromArgb(102, 204, 127)

            Case 104
                Ret = System.Drawing.Color.FromArgb(0, 153, 38)

            Case 105
                Ret = System.Drawing.Color.FromArgb(76, 153, 95)

            Case 106
                Ret = System.Drawing.Color.FromArgb(0, 127, 31)

            Case 107
                Ret = System.Drawing.Color.FromArgb(63, 127, 79)

            Case 108
                Ret = System.Drawing.Color.FromArgb(0, 76, 19)

            Case 109
                Ret = System.Drawing.Color.FromArgb(38, 76, 47)

            Case 110
                Ret = System.Drawing.Color.FromArgb(0, 255, 127)

            Case 111
                Ret = System.Drawing.Color.FromArgb(127, 255, 191)

            Case 112
                Ret = System.Drawing.Color.FromArgb(0, 204, 102)

            Case 113
                Ret = System.Drawing.Color.FromArgb(102, 204, 153)

            Case 114
                Ret = System.Drawing.Color.FromArgb(0, 153, 76)

            Case 115
                Ret = System.Drawing.Color.FromArgb(76, 153, 114)

            Case 116
                Ret = System.Drawing.Color.FromArgb(0, 127, 63)

            Case 117
                Ret = System.Drawing.Color.FromArgb(63, 127, 95)

            Case 118
                Ret = System.Drawing.Color.FromArgb(0, 76, 38)

            Case 119
                Ret = System.Drawing.Color.FromArgb(38, 76, 57)

            Case 120
                Ret = System.Drawing.Color.FromArgb(0, 255, 191)

            Case 121
                Ret = System.Drawing.Color.FromArgb(127, 255, 223)

            Case 122
                Ret = System.Drawing.Color.FromArgb(0, 204, 153)

            Case 123
                Ret = System.Drawing.Color.FromArgb(102, 204, 178)

            Case 124
                Ret = System.Drawing.Color.FromArgb(0, 153, 114)

            Case 125
                Ret = System.Drawing.Color.FromArgb(76, 153, 133)

            Case 126
                Ret = System.Drawing.Color.FromArgb(0, 127, 95)

            Case 127
                Ret = System.Drawing.Color.FromArgb(63, 127, 111)

            Case 128
                Ret = System.Drawing.Color.FromArgb(0, 76, 57)

            Case 129
                Ret = System.Drawing.Color.FromArgb(38, 76, 66)

            Case 130
                Ret = System.Drawing.Color.FromArgb(0, 255, 255)

            Case 131
                Ret = System.Drawing.Color.FromArgb(127, 255, 255)

            Case 132
                Ret = System.Drawing.Color.FromArgb(0, 204, 204)

            Case 133
                Ret = System.Drawing.Color.FromArgb(102, 204, 204)

            Case 134
                Ret = System.Drawing.Color.FromArgb(0, 153, 153)

            Case 135
                Ret = System.Drawing.Color.FromArgb(76, 153, 153)

            Case 136
                Ret = System.Drawing.Color.FromArgb(0, 127, 127)

            Case 137
                Ret = System.Drawing.Color.FromArgb(63, 127, 127)

            Case 138
                Ret = System.Drawing.Color.FromArgb(0, 76, 76)

            Case 139
                Ret = System.Drawing.Color.FromArgb(38, 76, 76)

            Case 140
                Ret = System.Drawing.Color.FromArgb(0, 191, 255)

            Case 141
                Ret = System.Drawing.Color.FromArgb(127, 223, 255)

            Case 142
                Ret = System.Drawing.Color.FromArgb(0, 153, 204)

            Case 143
                Ret = System.Drawing.Color.FromArgb(102, 178, 204)

            Case 144
                Ret = System.Drawing.Color.FromArgb(0, 114, 153)

            Case 145
                Ret = System.Drawing.Color.FromArgb(76, 133, 153)

            Case 146
                Ret = System.Drawing.Color.FromArgb(0, 95, 127)

            Case 147
                Ret = System.Drawing.Color.FromArgb(63, 111, 127)

            Case 148
                Ret = System.Drawing.Color.FromArgb(0, 57, 76)

            Case 149
                Ret = System.Drawing.Color.FromArgb(38, 66, 76)

            Case 150
                Ret = System.Drawing.Color.FromArgb(0, 127, 255)

            Case 151
                Ret = System.Drawing.Color.FromArgb(127, 191, 255)

            Case 152
                Ret = System.Drawing.Color.FromArgb(0, 102, 204)

            Case 153
                Ret = System.Drawing.Color.FromArgb(102, 153, 204)

            Case 154
                Ret = System.Drawing.Color.FromArgb(0, 76, 153)

            Case 155
                Ret = System.Drawing.Color.FromArgb(76, 114, 153)

            Case 156
                Ret = System.Drawing.Color.FromArgb(0, 63, 127)

            Case 157
                Ret = System.Drawing.Color.FromArgb(63, 95, 127)

            Case 158
                Ret = System.Drawing.Color.FromArgb(0, 38, 76)

            Case 159
                Ret = System.Drawing.Color.FromArgb(38, 57, 76)

            Case 160
                Ret = System.Drawing.Color.FromArgb(0, 63, 255)

            Case 161
                Ret = System.Drawing.Color.FromArgb(127, 159, 255)

            Case 162
                Ret = System.Drawing.Color.FromArgb(0, 51, 204)

            Case 163
                Ret = System.Drawing.Color.FromArgb(102, 127, 204)

            Case 164
                Ret = System.Drawing.Color.FromArgb(0, 38, 153)

            Case 165
                Ret = System.Drawing.Color.FromArgb(76, 95, 153)

            Case 166
                Ret = System.Drawing.Color.FromArgb(0, 31, 127)

            Case 167
                Ret = System.Drawing.Color.FromArgb(63, 79, 127)

            Case 168
                Ret = System.Drawing.Color.FromArgb(0, 19, 76)

            Case 169
                Ret = System.Drawing.Color.FromArgb(38, 47, 76)

            Case 170
                Ret = System.Drawing.Color.FromArgb(0, 0, 255)

            Case 171
                Ret = System.Drawing.Color.FromArgb(127, 127, 255)

            Case 172
                Ret = System.Drawing.Color.FromArgb(0, 0, 204)

            Case 173
                Ret = System.Drawing.Color.FromArgb(102, 102, 204)

            Case 174
                Ret = System.Drawing.Color.FromArgb(0, 0, 153)

            Case 175
                Ret = System.Drawing.Color.FromArgb(76, 76, 153)

            Case 176
                Ret = System.Drawing.Color.FromArgb(0, 0, 127)

            Case 177
                Ret = System.Drawing.Color.FromArgb(63, 63, 127)

            Case 178
                Ret = System.Drawing.Color.FromArgb(0, 0, 76)

            Case 179
                Ret = System.Drawing.Color.FromArgb(38, 38, 76)

            Case 180
                Ret = System.Drawing.Color.FromArgb(63, 0, 255)

            Case 181
                Ret = System.Drawing.Color.FromArgb(159, 127, 255)

            Case 182
                Ret = System.Drawing.Color.FromArgb(51, 0, 204)

            Case 183
                Ret = System.Drawing.Color.FromArgb(127, 102, 204)

            Case 184
                Ret = System.Drawing.Color.FromArgb(38, 0, 153)

            Case 185
                Ret = System.Drawing.Color.FromArgb(95, 76, 153)

            Case 186
                Ret = System.Drawing.Color.FromArgb(31, 0, 127)

            Case 187
                Ret = System.Drawing.Color.FromArgb(79, 63, 127)

            Case 188
                Ret = System.Drawing.Color.FromArgb(19, 0, 76)

            Case 189
                Ret = System.Drawing.Color.FromArgb(47, 38, 76)

            Case 190
                Ret = System.Drawing.Color.FromArgb(127, 0, 255)

            Case 191
                Ret = System.Drawing.Color.FromArgb(191, 127, 255)

            Case 192
                Ret = System.Drawing.Color.FromArgb(102, 0, 204)

            Case 193
                Ret = System.Drawing.Color.FromArgb(153, 102, 204)

            Case 194
                Ret = System.Drawing.Color.FromArgb(76, 0, 153)

            Case 195
                Ret = System.Drawing.Color.FromArgb(114, 76, 153)

            Case 196
                Ret = System.Drawing.Color.FromArgb(63, 0, 127)

            Case 197
                Ret = System.Drawing.Color.FromArgb(95, 63, 127)

            Case 198
                Ret = System.Drawing.Color.FromArgb(38, 0, 76)

            Case 199
                Ret = System.Drawing.Color.FromArgb(57, 38, 76)

            Case 200
                Ret = System.Drawing.Color.FromArgb(191, 0, 255)

            Case 201
                Ret = System.Drawing.Color.FromArgb(223, 127, 255)

            Case 202
                Ret = System.Drawing.Color.FromArgb(153, 0, 204)

            Case 203
                Ret = System.Drawing.Color.FromArgb(178, 102, 204)

            Case 204
                Ret = System.Drawing.Color.FromArgb(114, 0, 153)

            Case 205
                Ret = System.Drawing.Color.FromArgb(133, 76, 153)

            Case 206
                Ret = System.Drawing.Color.FromArgb(95, 0, 127)

            Case 207
                Ret = System.Drawing.Color.FromArgb(111, 63, 127)

            Case 208
                Ret = System.Drawing.Color.FromArgb(57, 0, 76)

            Case 209
                Ret = System.Drawing.Color.FromArgb(66, 38, 76)

            Case 210
                Ret = System.Drawing.Color.FromArgb(255, 0, 255)

            Case 211
                Ret = System.Drawing.Color.FromArgb(255, 127, 255)

            Case 212
                Ret = System.Drawing.Color.FromArgb(204, 0, 204)

            Case 213
                Ret = System.Drawing.Color.FromArgb(204, 102, 204)

            Case 214
                Ret = System.Drawing.Color.FromArgb(153, 0, 153)

            Case 215
                Ret = System.Drawing.Color.FromArgb(153, 76, 153)

            Case 216
                Ret = System.Drawing.Color.FromArgb(127, 0, 127)

            Case 217
                Ret = System.Drawing.Color.FromArgb(127, 63, 127)

            Case 218
                Ret = System.Drawing.Color.FromArgb(76, 0, 76)

            Case 219
                Ret = System.Drawing.Color.FromArgb(76, 38, 76)

            Case 220
                Ret = System.Drawing.Color.FromArgb(255, 0, 191)

            Case 221
                Ret = System.Drawing.Color.FromArgb(255, 127, 223)

            Case 222
                Ret = System.Drawing.Color.FromArgb(204, 0, 153)

            Case 223
                Ret = System.Drawing.Color.FromArgb(204, 102, 178)

            Case 224
                Ret = System.Drawing.Color.FromArgb(153, 0, 114)

            Case 225
                Ret = System.Drawing.Color.FromArgb(153, 76, 133)

            Case 226
                Ret = System.Drawing.Color.FromArgb(127, 0, 95)

            Case 227
                Ret = System.Drawing.Color.FromArgb(127, 63, 111)

            Case 228
                Ret = System.Drawing.Color.FromArgb(76, 0, 57)

            Case 229
                Ret = System.Drawing.Color.FromArgb(76, 38, 66)

            Case 230
                Ret = System.Drawing.Color.FromArgb(255, 0, 127)

            Case 231
                Ret = System.Drawing.Color.FromArgb(255, 127, 191)

            Case 232
                Ret = System.Drawing.Color.FromArgb(204, 0, 102)

            Case 233
                Ret = System.Drawing.Color.FromArgb(204, 102, 153)

            Case 234
                Ret = System.Drawing.Color.FromArgb(153, 0, 76)

            Case 235
                Ret = System.Drawing.Color.FromArgb(153, 76, 114)

            Case 236
                Ret = System.Drawing.Color.FromArgb(127, 0, 63)

            Case 237
                Ret = System.Drawing.Color.FromArgb(127, 63, 95)

            Case 238
                Ret = System.Drawing.Color.FromArgb(76, 0, 38)

            Case 239
                Ret = System.Drawing.Color.FromArgb(76, 38, 57)

            Case 240
                Ret = System.Drawing.Color.FromArgb(255, 0, 63)

            Case 241
                Ret = System.Drawing.Color.FromArgb(255, 127, 159)

            Case 242
                Ret = System.Drawing.Color.FromArgb(204, 0, 51)

            Case 243
                Ret = System.Drawing.Color.FromArgb(204, 102, 127)

            Case 244
                Ret = System.Drawing.Color.FromArgb(153, 0, 38)

            Case 245
                Ret = System.Drawing.Color.FromArgb(153, 76, 95)

            Case 246
                Ret = System.Drawing.Color.FromArgb(127, 0, 31)

            Case 247
                Ret = System.Drawing.Color.FromArgb(127, 63, 79)

            Case 248
                Ret = System.Drawing.Color.FromArgb(76, 0, 19)

            Case 249
                Ret = System.Drawing.Color.FromArgb(76, 38, 47)

            ' The top greys are set per BW_MODE, so the same number shows a different shade in
            ' each mode.
            Case 250
                If BW_MODE = False Then
                    Ret = System.Drawing.Color.FromArgb(51, 51, 51)
                Else
                    Ret = System.Drawing.Color.FromArgb(0, 0, 0)
                End If

            Case 251
                If BW_MODE = False Then
                    Ret = System.Drawing.Color.FromArgb(91, 91, 91)
                Else
                    Ret = System.Drawing.Color.FromArgb(45, 45, 45)
                End If

            Case 252
                If BW_MODE = False Then
                    Ret = System.Drawing.Color.FromArgb(132, 132, 132)
                Else
                    Ret = System.Drawing.Color.FromArgb(91, 91, 91)
                End If

            Case 253
                If BW_MODE = False Then
                    Ret = System.Drawing.Color.FromArgb(173, 173, 173)
                Else
                    Ret = System.Drawing.Color.FromArgb(137, 137, 137)
                End If

            Case 254
                If BW_MODE = False Then
                    Ret = System.Drawing.Color.FromArgb(214, 214, 214)
                Else
                    Ret = System.Drawing.Color.FromArgb(183, 183, 183)
                End If

            Case 255
                If BW_MODE = False Then
                    Ret = System.Drawing.Color.FromArgb(255, 255, 255)
                Else
                    Ret = System.Drawing.Color.FromArgb(229, 229, 229)
                End If

            ' User colour slots 256 to 263 read keys Color1 to Color8 of section UserColor. An
            ' empty value returns white or black at once, without parsing.
            Case 256
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer
                Dim oldrgbG As Integer
                Dim oldrgbB As Integer
                strC = MdMain.GetINIString("UserColor", "Color1", MdMain.G_COLOR_INI, "")
                If strC = "" Then
                    If BW_MODE = False Then
                        Return System.Drawing.Color.White
                    Else
                        Return System.Drawing.Color.Black
                    End If
                End If
                ' The value is expected as three numbers separated by single spaces; for example,
                ' "255 128 0" gives FromArgb(255, 128, 0). Fewer than three parts, a part that is
                ' not a number, or a number outside 0 to 255 throws inside the Try and falls back
                ' to white or black per BW_MODE.
                sRGB = strC.Split(" "c)
                Try
                    oldrgbR = sRGB(0)
                    oldrgbG = sRGB(1)
                    oldrgbB = sRGB(2)
                    Ret = System.Drawing.Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                Catch ex As System.Exception

                    If BW_MODE = False Then
                        Ret = System.Drawing.Color.White
                        Exit Select
                    Else
                        Ret = System.Drawing.Color.Black
                    End If

                End Try

            Case 257
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer
                Dim oldrgbG As Integer
                Dim oldrgbB As Integer
                strC = MdMain.GetINIString("UserColor", "Color2", MdMain.G_COLOR_INI, "")
                If strC = "" Then
                    If BW_MODE = False Then
                        Return System.Drawing.Color.White
                    Else
                        Return System.Drawing.Color.Black
                    End If
                End If
                sRGB = strC.Split(" "c)
                Try
                    oldrgbR = sRGB(0)
                    oldrgbG = sRGB(1)
                    oldrgbB = sRGB(2)
                    Ret = System.Drawing.Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                Catch ex As System.Exception

                    If BW_MODE = False Then
                        Ret = System.Drawing.Color.White
                        Exit Select
                    Else
                        Ret = System.Drawing.Color.Black
                    End If

                End Try
            Case 258
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer
                Dim oldrgbG As Integer
                Dim oldrgbB As Integer
                strC = MdMain.GetINIString("UserColor", "Color3", MdMain.G_COLOR_INI, "")
                If strC = "" Then
                    If BW_MODE = False Then
                        Return System.Drawing.Color.White
                    Else
                        Return System.Drawing.Color.Black
                    End If
                End If
                sRGB = strC.Split(" "c)
                Try
                    oldrgbR = sRGB(0)
                    oldrgbG = sRGB(1)
                    oldrgbB = sRGB(2)
                    Ret = System.Drawing.Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                Catch ex As System.Exception

                    If BW_MODE = False Then
                        Ret = System.Drawing.Color.White
                        Exit Select
                    Else
                        Ret = System.Drawing.Color.Black
                    End If

                End Try
            Case 259
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer
                Dim oldrgbG As Integer
                Dim oldrgbB As Integer
                strC = MdMain.GetINIString("UserColor", "Color4", MdMain.G_COLOR_INI, "")
                If strC = "" Then
                    If BW_MODE = False Then
                        Return System.Drawing.Color.White
                    Else
                        Return System.Drawing.Color.Black
                    End If
                End If
                sRGB = strC.Split(" "c)
                Try
                    oldrgbR = sRGB(0)
                    oldrgbG = sRGB(1)
                    oldrgbB = sRGB(2)
                    Ret = System.Drawing.Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                Catch ex As System.Exception

                    If BW_MODE = False Then
                        Ret = System.Drawing.Color.White
                        Exit Select
                    Else
                        Ret = System.Drawing.Color.Black
                    End If

                End Try
            Case 260
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer
                Dim oldrgbG As Integer
                Dim oldrgbB As Integer
                strC = MdMain.GetINIString("UserColor", "Color5", MdMain.G_COLOR_INI, "")
                If strC = "" Then
                    If BW_MODE = False Then
                        Return System.Drawing.Color.White
                    Else
                        Return System.Drawing.Color.Black
                    End If
                End If
                sRGB = strC.Split(" "c)
                Try
                    oldrgbR = sRGB(0)
                    oldrgbG = sRGB(1)
                    oldrgbB = sRGB(2)
                    Ret = System.Drawing.Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                Catch ex As System.Exception

                    If BW_MODE = False Then
                        Ret = System.Drawing.Color.White
                        Exit Select
                    Else
                        Ret = System.Drawing.Color.Black
                    End If

                End Try
            Case 261
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer
                Dim oldrgbG As Integer
                Dim oldrgbB As Integer
                strC = MdMain.GetINIString("UserColor", "Color6", MdMain.G_COLOR_INI, "")
                If strC = "" Then
                    If BW_MODE = False Then
                        Return System.Drawing.Color.White
                    Else
                        Return System.Drawing.Color.Black
                    End If
                End If
                sRGB = strC.Split(" "c)
                Try
                    oldrgbR = sRGB(0)
                    oldrgbG = sRGB(1)
                    oldrgbB = sRGB(2)
                    Ret = System.Drawing.Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                Catch ex As System.Exception

                    If BW_MODE = False Then
                        Ret = System.Drawing.Color.White
                        Exit Select
                    Else
                        Ret = System.Drawing.Color.Black
                    End If

                End Try
            Case 262
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer
                Dim oldrgbG As Integer
                Dim oldrgbB As Integer
                strC = MdMain.GetINIString("UserColor", "Color7", MdMain.G_COLOR_INI, "")
                If strC = "" Then
                    If BW_MODE = False Then
                        Return System.Drawing.Color.White
                    Else
                        Return System.Drawing.Color.Black
                    End If
                End If
                sRGB = strC.Split(" "c)
                Try
                    oldrgbR = sRGB(0)
                    oldrgbG = sRGB(1)
                    oldrgbB = sRGB(2)
                    Ret = System.Drawing.Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                Catch ex As System.Exception

                    If BW_MODE = False Then
                        Ret = System.Drawing.Color.White
                        Exit Select
                    Else
                        Ret = System.Drawing.Color.Black
                    End If

                End Try
            Case 263
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer
                Dim oldrgbG As Integer
                Dim oldrgbB As Integer
                strC = MdMain.GetINIString("UserColor", "Color8", MdMain.G_COLOR_INI, "")
                If strC = "" Then
                    If BW_MODE = False Then
                        Return System.Drawing.Color.White
                    Else
                        Return System.Drawing.Color.Black
                    End If
                End If
                sRGB = strC.Split(" "c)
                Try
                    oldrgbR = sRGB(0)
                    oldrgbG = sRGB(1)
                    oldrgbB = sRGB(2)
                    Ret = System.Drawing.Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                Catch ex As System.Exception

                    If BW_MODE = False Then
                        Ret = System.Drawing.Color.White
                        Exit Select
                    Else
                        Ret = System.Drawing.Color.Black
                    End If

                End Try
            ' Numbers outside 1 to 263, including 0 and negatives, get the same white or black
            ' fallback.
            Case Else
                If BW_MODE = False Then
                    Return System.Drawing.Color.White
                Else
                    Return System.Drawing.Color.Black
                End If

        End Select

        Return Ret


    End Function
#Enable Warning BC42105 ' 関数にすべてのコード パスから値が返されるわけではありません


    ''' <summary>
    ''' Index 0 to 15 sets the line colour number to the index plus 1. Index 16 opens fmCOLOR_DLG,
    ''' preset to the current custom number minus 16 or to 1. On OK it stores the dialog number plus
    ''' 16, adds the eighteenth entry if missing and selects it; on cancel it puts the previous
    ''' selection back. Each reselection raises this handler again.
    ''' </summary>
    Private Sub CmbLineColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbLineColor.SelectedIndexChanged
        '色の選択があった場合

        If CmbLineColor.SelectedIndex < 16 Then
            G_DEF_COLOR_Line = CmbLineColor.SelectedIndex + 1

        ElseIf CmbLineColor.SelectedIndex = 16 Then

            Dim CDFmap As New fmCOLOR_DLG

            ' A custom number above 16 is turned back into the dialog's own numbering; for
            ' example, 19 presets the dialog to 3.
            If G_DEF_COLOR_Line > 16 Then
                CDFmap.COLOR_NO = G_DEF_COLOR_Line - 16
            Else
                CDFmap.COLOR_NO = 1
            End If

            CDFmap.ShowDialog()

            ' On OK, CL_17_Line is set before SelectedIndex changes to 17, so the nested call of
            ' this handler copies the new number, not the old one. For example, if the dialog
            ' returns 3, the colour number becomes 19 and the custom entry's swatch is drawn from
            ' GET_COLOR2(3).
            If CDFmap.OK_FLG = True Then
                If CmbLineColor.Items.Count < 18 Then
                    CmbLineColor.Items.Add("選択色")
                    G_DEF_COLOR_Line = CDFmap.COLOR_NO + 16
                    CL_17_Line = G_DEF_COLOR_Line
                    CmbLineColor.SelectedIndex = 17
                Else
                    G_DEF_COLOR_Line = CDFmap.COLOR_NO + 16
                    CL_17_Line = G_DEF_COLOR_Line
                    CmbLineColor.SelectedIndex = 17
                End If
            Else
                ' Cancelling re-selects the entry for the colour in use before the dialog opened,
                ' so the combo box does not stay on the dialog entry.
                If G_DEF_COLOR_Line <= 16 Then
                    CmbLineColor.SelectedIndex = G_DEF_COLOR_Line - 1
                Else
                    CL_17_Line = G_DEF_COLOR_Line
                    CmbLineColor.SelectedIndex = 17
                End If
            End If

        End If
        ' Runs on every call, including the nested one raised by setting SelectedIndex above, and
        ' keeps G_DEF_COLOR_Line in step with the custom entry while that entry is selected.
        If CmbLineColor.SelectedIndex = 17 Then
            G_DEF_COLOR_Line = CL_17_Line
        End If
    End Sub

    ''' <summary>
    ''' Uses the same selection logic as CmbLineColor_SelectedIndexChanged, for the text colour,
    ''' with G_DEF_COLOR_Moji and CL_17_Moji.
    ''' </summary>
    Private Sub CmbMojiColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMojiColor.SelectedIndexChanged
        '色の選択があった場合

        If CmbMojiColor.SelectedIndex < 16 Then
            G_DEF_COLOR_Moji = CmbMojiColor.SelectedIndex + 1

        ElseIf CmbMojiColor.SelectedIndex = 16 Then

            Dim CDFmap As New fmCOLOR_DLG

            If G_DEF_COLOR_Moji > 16 Then
                CDFmap.COLOR_NO = G_DEF_COLOR_Moji - 16
            Else
                CDFmap.COLOR_NO = 1
            End If

            CDFmap.ShowDialog()

            If CDFmap.OK_FLG = True Then
                If CmbMojiColor.Items.Count < 18 Then
                    CmbMojiColor.Items.Add("選択色")
                    G_DEF_COLOR_Moji = CDFmap.COLOR_NO + 16
                    CL_17_Moji = G_DEF_COLOR_Moji
                    CmbMojiColor.SelectedIndex = 17
                Else
                    G_DEF_COLOR_Moji = CDFmap.COLOR_NO + 16
                    CL_17_Moji = G_DEF_COLOR_Moji
                    CmbMojiColor.SelectedIndex = 17
                End If
            Else

                If G_DEF_COLOR_Moji <= 16 Then
                    CmbMojiColor.SelectedIndex = G_DEF_COLOR_Moji - 1
                Else
                    CL_17_Moji = G_DEF_COLOR_Moji
                    CmbMojiColor.SelectedIndex = 17
                End If

            End If

        End If
        If CmbMojiColor.SelectedIndex = 17 Then
            G_DEF_COLOR_Moji = CL_17_Moji
        End If
    End Sub

    ''' <summary>
    ''' Paints each entry of the line colour combo as a swatch. Indexes 0 to 7 use fixed brushes, 8
    ''' to 15 use user colours Color1 to Color8, 16 shows the label of the dialog entry, and 17
    ''' shows the custom colour through GET_COLOR2. An index of -1 matches no case, so only the
    ''' background and the focus rectangle are painted.
    ''' </summary>
    Private Sub CmbLineColor_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CmbLineColor.DrawItem

        e.DrawBackground()

        With DirectCast(sender, ComboBox)

            ' The swatch is inset 5 pixels on each side and 2 pixels from the top, and is 8 pixels
            ' tall whatever the item height.
            Dim colorRect As New Rectangle(e.Bounds.X + 5, e.Bounds.Y + 2, e.Bounds.Width - 10, 8)

            Select Case e.Index
                Case 0 '色の設定

                    'DrawItem は色を描画する

                    If BW_MODE = False Then
                        e.Graphics.FillRectangle(Brushes.White, colorRect)
                        e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    Else
                        e.Graphics.FillRectangle(Brushes.Black, colorRect)
                        e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    End If


                Case 1
                    e.Graphics.FillRectangle(Brushes.Red, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)

                Case 2
                    Dim colorG As New SolidBrush(Color.FromArgb(0, 255, 0)) '厳密な緑色

                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 3
                    e.Graphics.FillRectangle(Brushes.Yellow, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                Case 4
                    e.Graphics.FillRectangle(Brushes.Blue, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                Case 5
                    Dim colorG As New SolidBrush(Color.FromArgb(255, 0, 255))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 6
                    e.Graphics.FillRectangle(Brushes.Cyan, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                Case 7
                    e.Graphics.FillRectangle(Brushes.Gray, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                ' The user colour is parsed the same way as in GET_COLOR2, but an empty or
                ' unreadable value paints black rather than white or black per BW_MODE.
                Case 8
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color1", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 9
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color2", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 10
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color3", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 11
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color4", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 12
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color5", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 13
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color6", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 14
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color7", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 15
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color8", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 16
                    ' The font is created and disposed on every paint of this entry.
                    Dim fnt As New Font("MSゴシック", 8)
                    Dim Str1 As String = "色選択..."
                    e.Graphics.DrawString(Str1, fnt, Brushes.Black, e.Bounds.X + 1, e.Bounds.Y + 1)
                    fnt.Dispose()

            End Select

            ' The custom entry's number is shifted back by 16 before lookup, so a stored 19 paints
            ' GET_COLOR2(3). Number 1 is painted directly in white or black to match entry 0.
            If e.Index > 16 Then
                Dim NO As Integer = CL_17_Line
                If CL_17_Line > 16 Then
                    NO = CL_17_Line - 16
                End If
                Dim colorG As New SolidBrush(GET_COLOR2(NO))
                If NO = 1 Then
                    If BW_MODE = False Then
                        e.Graphics.FillRectangle(Brushes.White, colorRect)
                        e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    Else
                        e.Graphics.FillRectangle(Brushes.Black, colorRect)
                        e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    End If
                Else
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                End If
                colorG.Dispose()
            End If

        End With

        ' The focus rectangle is drawn after the swatch, so the highlighted entry stays marked.
        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Paints the text colour combo the same way as CmbLineColor_DrawItem, with CL_17_Moji
    ''' supplying the custom entry's number.
    ''' </summary>
    Private Sub CmbMojiColor_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles CmbMojiColor.DrawItem

        e.DrawBackground()

        With DirectCast(sender, ComboBox)

            Dim colorRect As New Rectangle(e.Bounds.X + 5, e.Bounds.Y + 2, e.Bounds.Width - 10, 8)

            Select Case e.Index
                Case 0 '色の設定

                    'DrawItem は色を描画する

                    If BW_MODE = False Then
                        e.Graphics.FillRectangle(Brushes.White, colorRect)
                        e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    Else
                        e.Graphics.FillRectangle(Brushes.Black, colorRect)
                        e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    End If

                Case 1
                    e.Graphics.FillRectangle(Brushes.Red, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                Case 2
                    Dim colorG As New SolidBrush(Color.FromArgb(0, 255, 0)) '厳密な緑色

                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 3
                    e.Graphics.FillRectangle(Brushes.Yellow, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                Case 4
                    e.Graphics.FillRectangle(Brushes.Blue, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                Case 5
                    Dim colorG As New SolidBrush(Color.FromArgb(255, 0, 255))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 6
                    e.Graphics.FillRectangle(Brushes.Cyan, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                Case 7
                    e.Graphics.FillRectangle(Brushes.Gray, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                Case 8
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color1", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 9
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color2", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 10
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color3", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 11
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color4", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 12
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color5", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 13
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color6", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 14
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color7", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 15
                    Dim strC As String
                    Dim sRGB() As String
                    Dim oldrgbR As Integer
                    Dim oldrgbG As Integer
                    Dim oldrgbB As Integer
                    strC = MdMain.GetINIString("UserColor", "Color8", MdMain.G_COLOR_INI, "")
                    If strC = "" Then
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    Else
                        sRGB = strC.Split(" "c)
                        Try
                            oldrgbR = sRGB(0)
                            oldrgbG = sRGB(1)
                            oldrgbB = sRGB(2)
                        Catch ex As System.Exception
                            oldrgbR = 0
                            oldrgbG = 0
                            oldrgbB = 0
                        End Try
                    End If

                    Dim colorG As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    colorG.Dispose()
                Case 16
                    Dim fnt As New Font("MSゴシック", 8)
                    Dim Str1 As String = "色選択..."
                    e.Graphics.DrawString(Str1, fnt, Brushes.Black, e.Bounds.X + 1, e.Bounds.Y + 1)
                    fnt.Dispose()

            End Select

            If e.Index > 16 Then
                Dim NO As Integer = CL_17_Moji
                If CL_17_Moji > 16 Then
                    NO = CL_17_Moji - 16
                End If
                Dim colorG As New SolidBrush(GET_COLOR2(NO))
                If NO = 1 Then
                    If BW_MODE = False Then
                        e.Graphics.FillRectangle(Brushes.White, colorRect)
                        e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    Else
                        e.Graphics.FillRectangle(Brushes.Black, colorRect)
                        e.Graphics.DrawRectangle(Pens.Black, colorRect)
                    End If

                Else
                    e.Graphics.FillRectangle(colorG, colorRect)
                    e.Graphics.DrawRectangle(Pens.Black, colorRect)
                End If
                colorG.Dispose()
            End If

        End With

        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Validates the marker size when focus leaves the box. A non-numeric text, or a number below
    ''' 1.0E-6 or above 100000, shows a message and restores the size read at load. The range test
    ''' converts the text to Double, and it is reached only after IsNumeric has passed.
    ''' </summary>
    Private Sub MakrSize_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MakrSize.Leave

        '入力値が数値でない場合
        'MsgBox("数値を入力して下さい")を表示
        If IsNumeric(MakrSize.Text) = False Then

            MsgBox("数値を入力して下さい")
            MakrSize.Text = strMsize

            '入力数値範囲
            '1.0E-6 ≦ サイズ ≦ 100000。
        ElseIf MakrSize.Text < 0.000001 Or MakrSize.Text > 100000 Then

            MsgBox("入力範囲は　1.0E-6≦ サイズ ≦100000　です")
            MakrSize.Text = strMsize

        End If
    End Sub

    ''' <summary>
    ''' Cuts the upper text to 254 characters when focus leaves the box, shows a message and returns
    ''' focus to the box. The limit matches how much of the text Load can read back.
    ''' </summary>
    Private Sub Text1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.Leave
        '文字列が２５４文字を超える場合
        If Text1.Text.Length > 254 Then


            ' 　文字列長エラー時の処理説明
            ' 　入力文字列の最大長は254文字までです。
            '   文字列を最大サイズに切り詰めます｡ をアラートボックスOKボタンで表示
            ' （詳細品質チェックシートよりa04260002_T-1 ）
            MsgBox(strByteErrorMsg1 & vbLf & strByteErrorMsg2, MsgBoxStyle.Critical, "データムターゲット")

            Text1.Text = Text1.Text.Substring(0, 254)
            Text1.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Applies the same length rule to the lower text box.
    ''' </summary>
    Private Sub Text2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.Leave
        If Text2.Text.Length > 254 Then


            ' 　文字列長エラー時の処理説明
            ' 　入力文字列の最大長は254文字までです。
            '   文字列を最大サイズに切り詰めます｡ をアラートボックスOKボタンで表示
            ' （詳細品質チェックシートよりa04260002_T-1 ）
            MsgBox(strByteErrorMsg1 & vbLf & strByteErrorMsg2, MsgBoxStyle.Critical, "データムターゲット")

            Text2.Text = Text2.Text.Substring(0, 254)
            Text2.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Both buttons of the pair run the same code, so the result depends only on the final state,
    ''' whichever button raises CheckedChanged first. With the sequence option checked, the setup
    ''' button is enabled and the text box disabled; the fixed-text option does the reverse.
    ''' </summary>
    Private Sub Option1_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_0.CheckedChanged
        cmdSetUp1.Enabled = Option1_0.Checked
        Text1.Enabled = Not (Option1_0.Checked)

    End Sub

    Private Sub Option1_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1_1.CheckedChanged
        cmdSetUp1.Enabled = Option1_0.Checked
        Text1.Enabled = Not (Option1_0.Checked)

    End Sub


    ''' <summary>
    ''' Applies the same rule to the lower pair, enabling either cmdSetUp2 or Text2.
    ''' </summary>
    Private Sub Option2_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2_0.CheckedChanged
        cmdSetUp2.Enabled = Option2_0.Checked
        Text2.Enabled = Not (Option2_0.Checked)
    End Sub

    Private Sub Option2_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2_1.CheckedChanged
        cmdSetUp2.Enabled = Option2_0.Checked
        Text2.Enabled = Not (Option2_0.Checked)
    End Sub

    ''' <summary>
    ''' Edits the upper-tier settings string in a modal fmSetup. The current string is passed in and
    ''' this form is hidden while the dialog runs. Whatever strArray holds when the dialog closes is
    ''' taken back, and the dialog is disposed before this form is shown again.
    ''' </summary>
    Private Sub cmdSetUp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetUp1.Click

        'インスタンス生成
        Dim frmHoge As fmSetup
        frmHoge = New fmSetup

        'SetUp画面の表示位置を画面中央に設定
        frmHoge.StartPosition = FormStartPosition.CenterParent

        ' フォームBに変数値を渡す
        frmHoge.strArray = strArrayT

        Me.Hide()

        'モーダルでフォームBを表示する
        'データを入力してボタンを押した時に閉じる
        frmHoge.ShowDialog(Me)
        ' フォームBから変数値を受け取る
        strArrayT = frmHoge.strArray

        'SetUp画面を閉じる
        frmHoge.Dispose()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Makes the same round trip for the lower-tier settings in strArrayU.
    ''' </summary>
    Private Sub cmdSetUp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetUp2.Click

        'インスタンス生成
        Dim frmHoge As fmSetup
        frmHoge = New fmSetup

        'SetUp画面の表示位置を画面中央に設定
        frmHoge.StartPosition = FormStartPosition.CenterParent

        ' フォームBに変数値を渡す
        frmHoge.strArray = strArrayU

        Me.Hide()

        'モーダルでフォームBを表示する
        'データを入力してボタンを押した時に閉じる
        frmHoge.ShowDialog(Me)
        ' フォームBから変数値を受け取る
        strArrayU = frmHoge.strArray

        'SetUp画面を閉じる
        frmHoge.Dispose()
        Me.Show()
    End Sub
End Class
#Enable Warning BC42105 ' 関数にすべてのコード パスから値が返されるわけではありません
