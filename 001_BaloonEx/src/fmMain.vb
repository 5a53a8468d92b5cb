' Places polygon balloons in a running CAD application through late-bound COM calls. Each balloon
' is a text entity at a picked placement point, a regular polygon of line entities around it, and
' a leader polyline from a picked start point to where the line from the text to that point
' crosses the polygon. btn_ok enables the application, hides the form and runs DrawBaloon, which
' keeps asking for balloons until the user cancels; it then disables the application and shows the
' form again. DrawBaloon calls MakePoly to draw the sides and getInpoint to choose the side facing
' the start point, which leaves the crossing point in the shared crp field. The balloon text is
' either typed or generated from the comma-separated numbering spec in strArray, which fmSetup
' edits. Settings are read from and written to the "Baloon" section of an INI file found through
' GetAppFile, and the two owner-drawn colour lists turn their selection into the colour numbers
' kept in G_DEF_COLOR_Line and G_DEF_COLOR_Moji.
Imports System.Data
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms
Imports System.Math
Imports Microsoft.Win32  'RegistryKeyクラスを使う
''' <summary>
''' The CAD application is reached only through Object variables, so every member call on AppObj,
''' DocObj, DbObj and on entity objects is resolved at run time, and a misspelt member name shows up
''' only when that line runs.
''' </summary>
Public Class fmMain
    Dim cMdraf As New CsMdraf

    ''' <summary>
    ''' The three INI functions use the ANSI entry points with ByVal String parameters. Under
    ''' Declare, the runtime passes such strings in the system ANSI code page and copies back
    ''' whatever the API writes into them, which is how fmMain_Load receives each value in its tmpr
    ''' buffer.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' fmMain_FormClosed calls this once per setting, each time with a path newly obtained from
    ''' GetAppFile. The result is stored in ret and not examined.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Colour number for the polygon sides and the leader. Values 1 to 16 are the first sixteen
    ''' list entries in order, and a value above 16 is 16 plus the number chosen in fmCOLOR_DLG.
    ''' Examples: list index 4 gives 5, and dialog colour 20 gives 36.
    ''' </summary>
    Public G_DEF_COLOR_Line As Integer = 1  '線色
    ''' <summary>
    ''' Same numbering for the balloon text. It is applied by temporarily replacing DefColorEx
    ''' around putText.
    ''' </summary>
    Public G_DEF_COLOR_Moji As Integer = 1  '文字色
    ''' <summary>
    ''' Extended colour number (above 16) that list entry 17 stands for. It is kept apart from
    ''' G_DEF_COLOR_Line, so selecting entry 17 again restores it after the user has picked one of
    ''' the first sixteen entries.
    ''' </summary>
    Dim CL_17_Line As Integer = 1
    ''' <summary>
    ''' Text-colour counterpart of CL_17_Line, read by CmbMojiColor's handlers.
    ''' </summary>
    Dim CL_17_Moji As Integer = 1
    ''' <summary>
    ''' Last size text that passed BSize_Leave's checks. fmMain_Load seeds it from the SIZE key, and
    ''' it is put back into BSize whenever a new entry is rejected.
    ''' </summary>
    Dim Msize As String     'サイズ
    ''' <summary>
    ''' Point array. CalCsPoint2L in getInpoint writes the crossing point here, and DrawBaloon reads
    ''' it as the leader's end. The symbol branch then overwrites it with the start point to use as
    ''' the symbol's base point, so the crossing is gone once that branch has run.
    ''' </summary>
    Dim crp(2) As Double
    ''' <summary>
    ''' Numbering spec, saved as the "Array" INI key. DrawBaloon reads its comma-separated fields by
    ''' position: enable flag, start value, increment, digit count, wide flag, text, letter step,
    ''' bracket flag, opening bracket and closing bracket. At least ten fields are required, or
    ''' reading the tenth throws.
    ''' </summary>
    Dim strArray As String  '連続値設定配列

    ''' <summary>
    ''' Holds whichever default colour property is being replaced for a moment, so it can be
    ''' restored right after one entity is created. DrawBaloon and MakePoly share it, but each
    ''' restores the saved value before the other next uses it.
    ''' </summary>
    Dim iColorBk As Integer

    ''' <summary>
    ''' Application, its active document and that document's DB, in the chain
    ''' AppObj.ActiveDocument.DB. DrawBaloon sets all three on entry and releases them at exitcase,
    ''' so WisemanSetStber, MakePoly and getInpoint work only while DrawBaloon is running or after
    ''' GetAppObj has been called.
    ''' </summary>
    Dim AppObj, DocObj, DbObj As Object
    ''' <summary>
    ''' BText_Leave and DrawBaloon show these two messages together when the text is longer than 254
    ''' characters.
    ''' </summary>
    Const strByteErrorMsg1 As String = "入力文字列の最大長は254文字までです。"
    Const strByteErrorMsg2 As String = "文字列を最大サイズに切り詰めます｡ "

    ''' <summary>
    ''' Folder that GetAppFile reads from the registry. It stays on the form after each call.
    ''' </summary>
    Private RpSysPath As String = ""

    '定数（指数の設定）
    Const PI As Double = 3.14159265359
    ''' <summary>
    ''' Degree-to-radian factor for Sin and Cos in MakePoly. Example: 90 * toRad is about 1.5708.
    ''' </summary>
    Const toRad As Double = PI / 180

    ''' <summary>
    ''' Looks up the application object by its ProgID on every call. No instance is cached, so each
    ''' caller works with the reference it received.
    ''' </summary>
    Private Function GetAppObject() As Object
        Return GetObject("", "MDrafWin.Application")
    End Function

    ''' <summary>
    ''' Fills the shared fields in dependency order: the document comes from the application and the
    ''' DB from the document. An active document is needed, because ActiveDocument is dereferenced
    ''' at once.
    ''' </summary>
    Public Sub GetAppObj()
        AppObj = GetAppObject()
        AppObj.Visible = True
        DocObj = AppObj.ActiveDocument
        DbObj = DocObj.DB
    End Sub

    ''' <summary>
    ''' Sets the application's Enable property through a short-lived reference that is dropped at
    ''' once. btn_ok passes True before drawing and False afterwards, fmMain_Load passes False when
    ''' the form opens, and btn_can passes True before closing.
    ''' </summary>
    Public Sub MdrafEnable(ByVal Flg As Boolean)
        Dim objMdraf As Object
        objMdraf = GetAppObject()
        objMdraf.Enable = Flg
        objMdraf = Nothing
    End Sub

    ''' <summary>
    ''' Checks the application after a pick. When cmdEnable is False it shows an error and returns
    ''' Nothing; otherwise it returns True only if the application's current DB is the same object
    ''' as oldDB. DrawBaloon stores the result in a Boolean, where Nothing becomes False, so a
    ''' disabled application and a changed document both send it back to ask for the placement point
    ''' again.
    ''' </summary>
    Public Function dbcheck(ByVal oldDB) As Object
        Dim objMdraf As Object

        Dim DBOBJ As Object
        Dim DOCOBJ As Object
        Dim ret As Boolean


        objMdraf = GetAppObject()
        objMdraf.Visible = True
        DOCOBJ = objMdraf.ActiveDocument
        DBOBJ = DOCOBJ.DB

        If objMdraf.cmdEnable = False Then
            ret = MsgBox("コマンドを実行できません。", vbCritical, "多角形バルーン")
            Return Nothing
        End If
        ' Is compares object references. A DB belonging to another document gives False, even
        ' though it offers the same members.
        ret = DBOBJ Is oldDB
        Return ret

    End Function

    ''' <summary>
    ''' Sends the prompt, the status-line text and the command name to the application before a
    ''' pick. AppObj must already be set, which is why it is called only inside DrawBaloon.
    ''' </summary>
    Public Sub WisemanSetStber(ByVal Msg1 As String, ByVal Msg2 As String, ByVal msg3 As String, ByVal Msg4 As String)
        AppObj.SetPrompt(Msg1)
        AppObj.SetStatLine(Msg2)
        AppObj.SetCmdName(msg3, Msg4)
    End Sub

    ''' <summary>
    ''' Fixed-text mode: the typed text is used, so the numbering setup button is switched off.
    ''' </summary>
    Private Sub InputMode0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputMode0.CheckedChanged
        Me.BText.Enabled = True
        Me.Label3.Enabled = True

        Me.cmdSetUp.Enabled = False
    End Sub

    ''' <summary>
    ''' Numbering mode: the text comes from strArray, so the text box is switched off and fmSetup
    ''' can be opened.
    ''' </summary>
    Private Sub InputMode1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InputMode1.CheckedChanged
        Me.BText.Enabled = False
        Me.Label3.Enabled = False

        Me.cmdSetUp.Enabled = True
    End Sub

    ''' <summary>
    ''' Checks the size when focus leaves the box, and replaces a rejected entry with Msize, so
    ''' BSize keeps a value DrawBaloon can use. Examples: "abc" fails IsNumeric and reverts; "0" is
    ''' below 0.000001 and reverts; "25" is accepted and becomes the new Msize.
    ''' </summary>
    Private Sub BSize_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSize.Leave
        Dim ret As Long

        If Not (IsNumeric(BSize.Text)) Then
            ret = MsgBox("数値を入力してください。", vbCritical, "多角形バルーン")
            BSize.Text = Msize
            Exit Sub
        End If
        If CDbl(BSize.Text) > 100000 Or CDbl(BSize.Text) < 0.000001 Then
            ret = MsgBox("入力範囲は1.0E-3≦サイズ≦100000です。", vbCritical, "多角形バルーン")
            BSize.Text = Msize
            Exit Sub
        End If
        Msize = BSize.Text
    End Sub

    ''' <summary>
    ''' Cuts text longer than 254 characters to its first 254, counting .NET characters, not bytes.
    ''' Example: a 300-character entry keeps its first 254 characters after the message.
    ''' </summary>
    Private Sub BText_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BText.Leave
        Dim ret As Long

        If BText.Text.Length > 254 Then
            ret = MsgBox(strByteErrorMsg1 & vbLf & strByteErrorMsg2, vbCritical, "多角形バルーン")
            BText.Text = BText.Text.Substring(0, 254)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs one balloon session. After validating the input it saves the defaults with PushDefStat
    ''' and loops through two labels: loopcase builds the text for balloon number Cnt and asks for
    ''' the start point, and LoopPoint asks for the placement point with a rubber band. It then
    ''' draws the text, polygon and leader, optionally turns them into a symbol, increments Cnt and
    ''' jumps back to loopcase. Every Exit Sub comes before PushDefStat, and every exit after it
    ''' goes through exitcase, which restores the defaults with PopDefStat and releases the COM
    ''' fields.
    ''' </summary>
    Private Sub DrawBaloon()
        Dim TextOrg(2) As Double       '配置点
        Dim ChkInptr As Boolean        '仮実行実行
        Dim Msg As String = ""         '記入する文字列
        Dim filename As String         'シンボル用一時ファイル名を入れる
        Dim cFile As String
        Dim ret As Long
        Dim UseB As Boolean            '山括弧使用（true＝あり）
        Dim ChkBit As Boolean
        Dim Singo As Boolean
        Dim ModeSet As Boolean
        Dim Sequent As Boolean
        Dim Sta As Integer
        Dim Add As Integer
        Dim Keta As Integer
        Dim SeqModeA As Integer
        Dim Valnum As Integer
        Dim StCode As Integer
        Dim Cnt As Long

        Dim FStr As String
        Dim BStr As String
        Dim EStr As String

        Dim strList As String

        Dim PntLn(4) As Double
        Dim PntPl(2) As Double
        Dim PntTmp(2) As Double
        Dim PCSpec As PntrDef
        Dim Set_Bsize As Double

        ' ModeSet True means the typed text is used; False means the text is generated from
        ' strArray.
        If InputMode0.Checked = True Then
            ModeSet = True
        Else
            ModeSet = False
        End If

        Dim EntB As Object
        Dim EntBal As Long
        Dim EntNum As Long
        Dim EntLi As Long
        Dim baloonnum As Integer        '多角形の分割数
        Dim transAngle As Double        '2Line間の角度

        If ModeSet = True Then
            Msg = BText.Text
            ' Empty text is rejected before the form hides, so the user can correct it on the
            ' spot.
            If Msg = "" Then
                ret = MsgBox("文字を入力してください。", vbCritical, "多角形バルーン")
                Exit Sub
            End If
            If Msg.Length > 254 Then
                ret = MsgBox(strByteErrorMsg1 & vbLf & strByteErrorMsg2, vbCritical, "多角形バルーン")
                BText.Text = Msg.Substring(0, 254)
                Exit Sub
            End If
        End If

        Me.Visible = False

        '開始個数
        Set_Bsize = Val(BSize.Text)
        ' Val reads leading digits and returns 0 for text that is not a number, so "6 sides" gives
        ' 6 and "5.6" is rounded to 6 when assigned to the Integer. MakePoly and getInpoint both
        ' use this side count, and getInpoint's Deg array has 13 entries, so at most 12 sides fit.
        baloonnum = Val(SetPoly.Text)

        ' New references are taken on every run, because the previous run set the fields to
        ' Nothing at exitcase.
        AppObj = GetAppObject()
        AppObj.Visible = True
        DocObj = AppObj.ActiveDocument
        DbObj = DocObj.DB

        ' If the application refuses commands, the form stays hidden until btn_ok shows it again.
        If AppObj.cmdEnable = False Then
            ret = MsgBox("コマンドを実行できません。", vbCritical, "多角形バルーン")
            Exit Sub
        End If

        ' Saves the application's defaults. PopDefStat at exitcase restores them, undoing the
        ' SetDef calls below.
        ret = DbObj.PushDefStat

        '保存すべき特性を確認
        DbObj.GetDefPCspec(PCSpec.h, PCSpec.w, PCSpec.vi, PCSpec.hi, PCSpec.sl)
        ' Reads the defaults returned by GetDefPCspec and GetDefPFont into PCSpec, then writes the
        ' same values through SetDefTCspec and SetDefTfont. For the length of the session the
        ' second set of defaults therefore matches the first, and PushDefStat has already kept the
        ' originals.
        PCSpec.Font = DbObj.GetDefPFont()
        'マップ座標で取得
        '基本設定を書き換える
        ret = DbObj.SetDefTCspec(PCSpec.h, PCSpec.w, PCSpec.vi, PCSpec.hi, PCSpec.sl)      '文字の高さは半角として設定
        ret = DbObj.SetDefTfont(PCSpec.Font)
        ret = DbObj.SetDefJust(5)                                                   '中央下
        ret = DbObj.SetDefSTRota(0)                                                 '文字列回転
        ' Resets every numbering option, so in fixed-text mode loopcase adds no number, letter or
        ' brackets.
        Sequent = False
        UseB = False
        ChkBit = False
        Singo = False
        FStr = ""
        BStr = ""
        EStr = ""
        If Not (ModeSet) Then
            strList = strArray
            ' Splits the spec on commas. The default "1,1,1,0,0,65,1,0,,," gives eleven fields:
            ' numbering on, start 1, increment 1, zero digits, not wide, text "65", step 1, no
            ' brackets and empty brackets. The balloons then read "1", "2", "3" and so on.
            Dim arr() As String = strList.Split(",")
            ' The flags go through CInt and then CBool, so "0" gives False and any other integer
            ' gives True. A field that is not an integer throws.
            Sequent = CBool(CInt(arr(0)))       '連続設定有効無効
            Sta = CInt(arr(1))                  '開始値
            Add = CInt(arr(2))                  '加算値
            Keta = CInt(arr(3))                 '最大桁数
            ChkBit = CBool(CInt(arr(4)))
            FStr = arr(5)                       '文字列
            SeqModeA = CInt(arr(6))             ' 連続文字モード(英大、英小)
            UseB = CBool(CInt(arr(7)))          '山括弧使用
            BStr = arr(8)                       '前山括弧
            EStr = arr(9)                       '後山括弧

            ' Keeps the letter step within one alphabet: 27 becomes 1, and 26 becomes 0, which
            ' repeats the same letter on every balloon.
            SeqModeA = SeqModeA Mod 26

            '連続文字列が文字かチェック
            ' An empty text start has no last letter: Valnum stays 0, so no letter runs.
            If FStr <> "" Then Valnum = Asc(FStr.Substring(FStr.Length - 1, 1))
            Singo = False
            ' ASCII uppercase range. The offset from StCode becomes the letter's place in the
            ' alphabet. Example: "No.C" ends in "C" (67), which gives Valnum 2 and StCode 65.
            If Valnum >= 65 And Valnum <= 90 Then                                  '英大文字の判定(ASCIIコード65～90)
                Valnum = Valnum - 65
                StCode = 65
                Singo = True
            End If

            ' After a match above, Valnum lies between 0 and 25, outside 97 to 122, so one ASCII
            ' letter is never matched twice.
            If Valnum >= 97 And Valnum <= 122 Then                                 '英小文字の判定(ASCIIコード97～122)
                Valnum = Valnum - 97
                StCode = 97
                Singo = True
            End If

            ' The full-width bounds are taken from Asc of the same full-width letters, so they
            ' follow the system ANSI code page. Chr uses that same code page when loopcase
            ' rebuilds the letter.
            If Valnum >= Asc("ａ") And Valnum <= Asc("ｚ") Then                    '英小文字全角
                Valnum = Valnum - Asc("ａ")
                StCode = Asc("ａ")
                Singo = True
            End If

            If Valnum >= Asc("Ａ") And Valnum <= Asc("Ｚ") Then                    '英大文字全角
                Valnum = Valnum - Asc("Ａ")
                StCode = Asc("Ａ")
                Singo = True
            End If
            ' Removes the matched last letter from the prefix, and loopcase appends a computed
            ' letter in its place. When the text does not end in a letter, Singo stays False and
            ' FStr is kept whole.
            If Singo = True Then
                FStr = FStr.Substring(0, FStr.Length - 1)
            End If
        End If

        '===============================================================================
        '選択動作
        '===============================================================================
loopcase:
        ' Reached for every balloon and also when OpGetRubber returns 0. Cnt changes only after a
        ' balloon is finished, so coming back here rebuilds the same text.
        If ModeSet = False Then
            If Sequent = True Then
                '連続数値登録
                Msg = Trim(Str(Sta + Cnt * Add))                                '開始値
                ' Pads the number with leading zeros up to Keta characters, using ret as the loop
                ' counter. Str puts a space before a non-negative number, and Trim removes it
                ' before the length is measured. Example: start 1, increment 1, Cnt 4 and Keta 3
                ' give "5", then "005". When Keta is not larger than the length, no zeros are
                ' added.
                For ret = 1 To Keta - Len(Msg)
                    Msg = "0" & Msg                                             '桁数あわせ
                Next

                '全角か判定
                If ChkBit = True Then
                    ' Converts half-width characters to full-width ones, for example "005" to
                    ' "００５".
                    Msg = StrConv(Msg, VbStrConv.Wide)
                End If
            Else
                '連続文字に
                Msg = ""
                '連続文字列が文字かチェック
                If Singo = True Then
                    ' Builds the letter for this balloon: the start offset plus Cnt steps, wrapped
                    ' by Mod 26 and added to the range's first code. Example: start letter C
                    ' (Valnum 2), step 1 and Cnt 24 give 26 Mod 26 = 0, which is "A" with StCode
                    ' 65.
                    Msg = Chr(StCode + (Valnum + Cnt * SeqModeA) Mod 26)              '指定コード＋(連続値＋加算値)MOD 26
                End If

                ' Without a trailing letter, Msg is FStr alone, so every balloon gets the same
                ' text.
                Msg = FStr & Msg
            End If
            ' Brackets wrap both numbers and letters, and only in numbering mode. Example: "<" and
            ' ">" around "005" give "<005>".
            If UseB = True Then
                Msg = BStr & Msg & EStr                                          '山括弧追加
            End If
        End If

        WisemanSetStber("始点を指示", "バルーンの始点を指示", "多角形バルーン", "多角形バルーン")
        ' 1 means a point was picked. Any other result goes to exitcase with that code still in
        ' ret, and exitcase tests it.
        ret = DocObj.OpGetPoint(PntLn(0), PntLn(1))                             '始点の指示
        If ret <> 1 Then '取消
            GoTo exitcase
        End If

LoopPoint:
        WisemanSetStber("配置点を指示", "バルーンの配置点を指示", "多角形バルーン", "多角形バルーン")
        ' Draws a rubber band from the start point while the placement point is picked. A result
        ' of 0 goes back to loopcase to ask for the start point again with the same text, 2 ends
        ' the session, and any other value goes on to draw.
        ret = DocObj.OpGetRubber(PntLn(0), PntLn(1), TextOrg(0), TextOrg(1))       '配置点
        If ret = 0 Then
            GoTo loopcase
        End If
        If ret = 2 Then
            GoTo exitcase
        End If
        ' A False result, which includes Nothing, repeats only the placement pick and keeps the
        ' start point.
        ChkInptr = dbcheck(DbObj)                                               '仮実行
        If ChkInptr = False Then
            GoTo LoopPoint                                                      '仮実行した時
        End If

        '文字を描画
        DbObj.SetUndoMode(1)

        ' Swaps the text colour in, draws the text, and swaps the user's default colour back.
        iColorBk = DbObj.DefColorEx
        DbObj.DefColorEx = G_DEF_COLOR_Moji
        '配置点に文字記入
        EntBal = DbObj.putText(TextOrg, Msg)
        DbObj.DefColorEx = iColorBk
        DbObj.SetUndoMode(0)

        ' The text takes the pen from DefPTxtPen. It is selected, as the polygon sides and the
        ' leader also are when they are made, so the symbol branch below treats all of them
        ' together.
        EntB = DbObj.GetEntObjAt(EntBal)
        EntB.Pen = DbObj.DefPTxtPen
        DbObj.SelOnEnt(EntBal)

        '角度を求めるため、点を取得
        PntTmp(0) = TextOrg(0) + 1
        ' PntTmp lies one unit along +X from the placement point, so CalAngle3P measures the start
        ' point's direction from TextOrg against the +X axis. getInpoint compares that result with
        ' vertex angles in degrees counted from +X.
        PntTmp(1) = TextOrg(1)
        ' PntPl keeps a copy of the start point, because PntLn is filled in again for the leader.
        PntPl(0) = PntLn(0)
        PntPl(1) = PntLn(1)
        transAngle = AppObj.CalAngle3P(TextOrg, PntTmp, PntPl)
        DbObj.SetUndoMode(0)

        '線の始点を求める
        EntNum = MakePoly(TextOrg(0), TextOrg(1), Set_Bsize, baloonnum)
        ' MakePoly returns the entity number of the first side. -1 is treated as failure: the
        ' leader is skipped and the session ends.
        If EntNum <> -1 Then
            ' Passes the side count, the first side's entity number and the angle. The crossing
            ' point is left in crp, and the stored result is not tested.
            ret = getInpoint(baloonnum, EntNum, transAngle, TextOrg(0), TextOrg(1), PntPl(0), PntPl(1))
        Else
            ret = MsgBox("コマンドを実行できません。", vbCritical, "多角形バルーン")
            GoTo exitcase
        End If

        ' 線の描画
        PntLn(2) = crp(0)
        ' PntLn now holds two (x, y) pairs, the start point and then the crossing, which matches
        ' the count 2 passed to putLlin.
        PntLn(3) = crp(1)

        '色変更
        DbObj.SetUndoMode(0)

        ' The leader uses DefPterColorEx rather than DefColorEx, and that default is swapped and
        ' restored the same way.
        iColorBk = DbObj.DefPterColorEx
        DbObj.DefPterColorEx = G_DEF_COLOR_Line

        EntLi = DbObj.putLlin(PntLn, 2)
        DbObj.DefPterColorEx = iColorBk

        ' Selecting the leader completes the selection of text, sides and leader that the symbol
        ' step relies on.
        DbObj.SelOnEnt(EntLi)

        filename = ""
        ' Symbol option: saves the selected balloon to a temporary symbol file, deletes the
        ' selected entities, and inserts the symbol at the start point with scale 1 and angle 0.
        ' The file is then deleted.
        If chkSymbol.CheckState = CheckState.Checked Then
            filename = System.IO.Path.GetTempPath()                     '一時ファイル名提出
            ' GetTempPath normally ends with a backslash. Either way, exactly one separator comes
            ' before BaloonEx.SYD.
            If Not filename.EndsWith("\") Then
                cFile = filename + "\" + "BaloonEx.SYD"
            Else
                cFile = filename + "BaloonEx.SYD"
            End If

            ' PntLn already holds the crossing, so crp can be reused as the symbol's base point,
            ' which is the start point.
            crp(0) = PntLn(0)
            crp(1) = PntLn(1)
            ret = DocObj.SaveSymb(cFile, crp, False)                    'シンボルをファイルに保存
            ' Deletion comes after SaveSymb, while the entities still exist to be written to the
            ' file.
            DbObj.CmdSDel()                                             'バルーン消す
            DbObj.putSymb(cFile, crp, 1.0, 0.0, 0, True)                '新しくシンボルが描画
            ' The file is deleted after every balloon, so the next balloon writes a new file under
            ' the same name.
            Kill(cFile)
        End If

        '選択解除
        DbObj.SelOffAll()
        ' The selection is cleared before the redraw, so the next balloon starts with nothing
        ' selected.
        DocObj.ReDrawAll()

        DbObj.SetUndoMode(1)
        ' Cnt counts finished balloons only, and the numbering and letter sequences step by it.
        Cnt += 1                                                        '個数のカウントアップ

        GoTo loopcase
exitcase:
        DbObj.SelOffAll()
        ' ret holds the code that led here: OpGetPoint's result, OpGetRubber's 2, or the MsgBox
        ' result after MakePoly failed. OpToDefault runs only when that value is 0.
        If ret = 0 Then
            '状態リセット
            DocObj.OpToDefault()
        End If
        DbObj.SetUndoMode(1)
        DocObj.ReDrawAll()
        ' Restores the defaults saved by PushDefStat, so the session's text settings do not
        ' outlive it.
        ret = DbObj.PopDefStat()

        ' Releasing the references means any member that uses these fields needs DrawBaloon or
        ' GetAppObj to run first.
        DbObj = Nothing

        DocObj = Nothing

        AppObj = Nothing


    End Sub

    ''' <summary>
    ''' The order matters: the application is enabled before drawing so picks work, the form is
    ''' hidden during the session, and afterwards the application is disabled and the form shown.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click

        MdrafEnable(True)
        Me.Hide()
        DrawBaloon()
        MdrafEnable(False)

        Me.Show()
    End Sub

    ''' <summary>
    ''' Enables the application again before closing. fmMain_FormClosed then writes the settings.
    ''' </summary>
    Private Sub btn_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_can.Click
        MdrafEnable(True)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands strArray to fmSetup and takes back whatever setF.strArray holds when the dialog
    ''' closes, whichever way it was closed. The main form stays hidden in the meantime.
    ''' </summary>
    Private Sub cmdSetUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetUp.Click
        Dim setF As New fmSetup
        setF.StartPosition = FormStartPosition.CenterParent
        setF.strArray = strArray
        Me.Hide()

        setF.ShowDialog(Me)
        strArray = setF.strArray
        setF.Dispose()

        Me.Show()
    End Sub

    ''' <summary>
    ''' Draws a regular polygon of num sides around (cx, cy) and returns the entity number of its
    ''' first side. The first side runs from the top vertex to the next vertex counterclockwise;
    ''' each later side is that side rotated by k * 360/num degrees about the centre. Example, num 4
    ''' and radius 10: StartAngle is 90, StartAngle2 is 45, TriDef is about 14.142, and Tm_c1 and
    ''' Tm_c2 are both 10, so side 0 runs from (cx, cy+10) to (cx-10, cy).
    ''' </summary>
    Private Function MakePoly(ByVal cx As Double, ByVal cy As Double, ByVal Mrad As Double, ByVal num As Integer)

        Dim rcx() As Double = New Double(2) {}
        Dim Ent As Object   '仮図形オブジェクト
        Dim sx() As Double
        Dim cnt As Integer
        Dim Index As Object
        Dim ilr As Double
        Dim Mtksize As Double
        Dim StartEnt As Long
        Dim InpEntNo As Long
        Dim TriDef As Double
        Dim rotAngle As Double

        Dim pntOrg(2) As Double
        Dim pntTmp() As Double
        Dim sxTmp() As Double
        Dim lineX() As Double
        Dim lineY() As Double

        Dim StartAngle As Double
        Dim StartAngle2 As Double
        Dim Tm_c1, Tm_c2 As Double

        '応用編　角度の設定
        sx = New Double(2) {}

        Index = DbObj.NewIndexArray()

        ilr = DbObj.GetEnvPscale()
        ' The radius is the size divided by GetEnvPscale's result. Example: size 10 with a result
        ' of 2 gives 5.
        Mtksize = Mrad * 1 / ilr

        StartAngle = 360 / num             '頂点の角度
        ' This works out to 180/num, half the central angle. Example: num 6 gives 90 - (180 -
        ' 60)/2 = 30.
        StartAngle2 = 90 - (180 - StartAngle) / 2
        ' Side length from the chord formula, 2 * R * sin(central angle / 2).
        TriDef = Sin(StartAngle / 2 * toRad) * Mtksize * 2
        ' Components of side 0: from the top vertex, going left by Tm_c1 and down by Tm_c2 reaches
        ' the next vertex counterclockwise.
        Tm_c1 = Cos(StartAngle2 * toRad) * TriDef
        Tm_c2 = Sin(StartAngle2 * toRad) * TriDef

        rcx(0) = cx
        rcx(1) = cy
        pntOrg(0) = cx
        pntOrg(1) = cy + Mtksize
        sx(0) = pntOrg(0) - Tm_c1
        sx(1) = pntOrg(1) - Tm_c2

        '多角形を描く
        iColorBk = DbObj.DefColorEx
        ' The DefColorEx swap colours only side 0. Later sides set ColorEx on the entity directly.
        DbObj.DefColorEx = G_DEF_COLOR_Line

        StartEnt = DbObj.putLine(pntOrg(0), pntOrg(1), sx(0), sx(1))

        DbObj.SetUndoMode(0)
        Ent = DbObj.GetEntObjAt(StartEnt)
        Ent.Pen = DbObj.DefPterPen
        Ent.Ltype = 1
        DbObj.SelOnEnt(StartEnt)

        ' Draws the remaining num-1 sides. With num 1 the loop does not run.
        For cnt = 1 To num - 1

            ReDim pntTmp(2)
            ReDim sxTmp(2)
            ReDim lineX(2)
            ReDim lineY(2)

            'センタリングのため原点を(0,0)とする
            pntTmp(0) = pntOrg(0) - rcx(0)
            pntTmp(1) = pntOrg(1) - rcx(1)
            sxTmp(0) = sx(0) - rcx(0)
            sxTmp(1) = sx(1) - rcx(1)

            '頂点の角度ずつ回転
            rotAngle = StartAngle * cnt * toRad
            ' Standard counterclockwise rotation matrix applied to both ends of side 0.
            lineX(0) = Cos(rotAngle) * pntTmp(0) - Sin(rotAngle) * pntTmp(1) + rcx(0)
            lineY(0) = Sin(rotAngle) * pntTmp(0) + Cos(rotAngle) * pntTmp(1) + rcx(1)
            lineX(1) = Cos(rotAngle) * sxTmp(0) - Sin(rotAngle) * sxTmp(1) + rcx(0)
            lineY(1) = Sin(rotAngle) * sxTmp(0) + Cos(rotAngle) * sxTmp(1) + rcx(1)

            ' getInpoint reaches side k as StartEnt + k, so the sides must receive consecutive
            ' entity numbers in this drawing order.
            InpEntNo = DbObj.putLine(lineX(0), lineY(0), lineX(1), lineY(1))

            Ent = DbObj.GetEntObjAt(InpEntNo)

            Ent.ColorEx = G_DEF_COLOR_Line
            Ent.Pen = DbObj.DefPterPen
            Ent.Ltype = 1

            DbObj.SelOnEnt(InpEntNo)

            DbObj.SetUndoMode(0)
        Next

        ' Restores the default colour replaced for side 0.
        DbObj.DefColorEx = iColorBk
        MakePoly = StartEnt
    End Function

    ''' <summary>
    ''' Finds the polygon side whose angular span contains lr (degrees from +X). It reads that
    ''' side's endpoints and passes them to CalCsPoint2L with the line from the text origin (sx1,
    ''' ex1) to the start point (sx2, ex2), which leaves the crossing in crp.
    ''' </summary>
    Private Function getInpoint(ByVal num As Integer, ByVal EntNo As Long, ByVal lr As Double, ByVal sx1 As Double, ByVal ex1 As Double, ByVal sx2 As Double, ByVal ex2 As Double) As Object

        Dim i As Integer
        Dim Pnt As Long
        Dim TarEnt As Object
        Dim ChkInptr As Long
        Dim Deg(12) As Double
        Dim PntObj() As Double
        Dim startPnt() As Double
        Dim endPnt() As Double
        Dim centerPnt() As Double
        Dim outPnt() As Double
        Dim transDeg As Double

        '応用編　角度の設定
        ReDim PntObj(4)
        ReDim startPnt(2)
        ReDim endPnt(2)
        ReDim centerPnt(2)
        ReDim outPnt(2)
        ' Vertex angles in the same order MakePoly draws them: side i runs from Deg(i) to
        ' Deg(i+1). Example: num 4 gives 90, 180, 270, 360 and 450.
        transDeg = 360 / num
        Deg(0) = 90                                             '頂点の角度
        For i = 1 To num
            Deg(i) = Deg(i - 1) + transDeg
        Next

        ' Angles below 90 are shifted by 360, so the span from 90 to 450 covers one full turn.
        ' Example: num 4 and lr 30 give 390, which lies between 360 and 450, so side 3 is chosen,
        ' running from the right vertex to the top vertex.
        If lr < 90 Then
            lr = lr + 360
        End If

        ' The lower bound is inclusive, so a direction that meets a vertex exactly takes the edge
        ' that starts at that vertex.
        For i = 0 To num - 1
            If Deg(i) <= lr AndAlso Deg(i + 1) > lr Then
                Pnt = i
                Exit For
            End If
        Next
        ' When no span matches, Pnt keeps its initial 0 and side 0 is used.
        TarEnt = DbObj.GetEntObjAt(EntNo + Pnt)

        'ここに重点が来る
        ChkInptr = TarEnt.GetPoints(PntObj)
        ' PntObj(0) to PntObj(3) are read as the chosen side's two endpoints, (x, y) and (x, y).
        startPnt(0) = sx1
        startPnt(1) = ex1
        endPnt(0) = sx2
        endPnt(1) = ex2
        centerPnt(0) = PntObj(0)
        centerPnt(1) = PntObj(1)
        outPnt(0) = PntObj(2)
        outPnt(1) = PntObj(3)

        ' Returns CalCsPoint2L's result. The point itself arrives through crp.
        getInpoint = AppObj.CalCsPoint2L(startPnt, endPnt, centerPnt, outPnt, crp)

    End Function

    ''' <summary>
    ''' Opens a settings key under HKEY_CURRENT_USER read-only, trying alternative keys in a fixed
    ''' order, and joins its StylePath value with the file name. Example: StylePath "Styles" and
    ''' "DrawEx.ini" give "Styles\DrawEx.ini". Every INI access calls this again, so the registry is
    ''' read once per key.
    ''' </summary>
    Public Function GetAppFile(ByVal strFileName As String) As String
        Dim strFullPath As String
        Dim InstallRegistry As Microsoft.Win32.RegistryKey
        Dim bIsCAD As Boolean       '親（CAD）から起動したかのフラグ

        bIsCAD = False

        InstallRegistry = Registry.CurrentUser.OpenSubKey("Software\Sybelix\Spirit\2014\General", _
        False)

        If (InstallRegistry Is Nothing) Then
            bIsCAD = True

            ' For Windows 8 Start

            InstallRegistry = Registry.CurrentUser.OpenSubKey("Software\Sybelix\Spirit\2013\General", _
            False)

            If (InstallRegistry Is Nothing) Then
                InstallRegistry = Registry.CurrentUser.OpenSubKey("Software\Sybelix\Spirit\2012\General", _
                    False)

                If (InstallRegistry Is Nothing) Then
                    InstallRegistry = Registry.CurrentUser.OpenSubKey("Software\Sybelix\Spirit\2011\General", _
                        False)
                    If (InstallRegistry Is Nothing) Then
                        ' No path: the INI calls then read their defaults and write nothing.
                        Return ""
                    End If
                End If
            End If
            ' For Windowx 8 End
        End If

        ' A key without a StylePath value is handled by the Nothing check that follows.
        RpSysPath = CStr(InstallRegistry.GetValue("StylePath"))   '文字列の方法でないとエラーになる

        If (RpSysPath Is Nothing) Then
            ' The key is closed on both return paths.
            InstallRegistry.Close()
            Return ""
        End If

        InstallRegistry.Close()

        strFullPath = RpSysPath + "\" + strFileName

        Return strFullPath
    End Function

    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Writes eight keys to the "Baloon" section when the form closes. MODE is "1" for numbering
    ''' mode and "0" otherwise, which is the test fmMain_Load applies.
    ''' </summary>
    Private Sub fmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim ret As Boolean
        Dim WText As String

        If Me.InputMode1.Checked = True Then
            WText = "1"
        Else
            WText = "0"
        End If

        ret = WritePrivateProfileString("Baloon", "MODE", WText, GetAppFile("DrawEx.ini"))

        WText = Me.SetPoly.Text
        ret = WritePrivateProfileString("Baloon", "POLY", WText, GetAppFile("DrawEx.ini"))

        WText = Me.BSize.Text
        ret = WritePrivateProfileString("Baloon", "SIZE", WText, GetAppFile("DrawEx.ini"))

        WText = Me.BText.Text
        ret = WritePrivateProfileString("Baloon", "TEXT", WText, GetAppFile("DrawEx.ini"))

        ret = WritePrivateProfileString("Baloon", "Array", strArray, GetAppFile("DrawEx.ini"))

        ' CheckState is written as its number, with Checked as 1, which matches the "1" test in
        ' fmMain_Load.
        WText = Me.chkSymbol.CheckState             '2010/03/10
        ret = WritePrivateProfileString("Baloon", "ChSymb", WText, GetAppFile("DrawEx.ini"))

        ' The Integer colour number is written as text, and fmMain_Load converts it back.
        WText = G_DEF_COLOR_Line        '2010/03/10
        ret = WritePrivateProfileString("Baloon", "LColor", WText, GetAppFile("DrawEx.ini"))

        WText = G_DEF_COLOR_Moji        '2010/03/10
        ret = WritePrivateProfileString("Baloon", "TColor", WText, GetAppFile("DrawEx.ini"))
    End Sub

    ''' <summary>
    ''' Restores the saved settings. Each value is read into the shared 255-character buffer tmpr,
    ''' and the API's return value is the length of what it copied, so Substring(0, ret) keeps only
    ''' the new value and drops leftovers from earlier reads. The ANSI call counts that length in
    ''' bytes, which is more than the characters of double-byte text, so the texts are also cut at the
    ''' NUL that ends the value.
    ''' </summary>
    Private Sub fmMain_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim ret As Integer
        Dim tmpr As String
        Dim retStr As String
        Me.StartPosition = FormStartPosition.CenterScreen
        tmpr = New String(" ", 255)
        ret = GetPrivateProfileString("Baloon", "MODE", "0", tmpr, 255, GetAppFile("DrawEx.ini"))
        retStr = tmpr.Substring(0, ret)   '文字列の方法でないとエラーになる

        ' Anything other than "1", including the default "0", selects fixed-text mode.
        If retStr = "1" Then
            Me.InputMode1.Checked = True
        Else
            Me.InputMode0.Checked = True
        End If

        ' A missing POLY key gives 3 sides, and a missing SIZE key gives 10.
        ret = GetPrivateProfileString("Baloon", "POLY", "3", tmpr, 255, GetAppFile("DrawEx.ini"))
        Me.SetPoly.Text = tmpr.Substring(0, ret)   '文字列の方法でないとエラーになる

        ret = GetPrivateProfileString("Baloon", "SIZE", "10", tmpr, 255, GetAppFile("DrawEx.ini"))
        Me.BSize.Text = tmpr.Substring(0, ret)   '文字列の方法でないとエラーになる

        ret = GetPrivateProfileString("Baloon", "TEXT", "4", tmpr, 255, GetAppFile("DrawEx.ini"))
        Me.BText.Text = Split(tmpr.Substring(0, ret), vbNullChar)(0)   '文字列の方法でないとエラーになる

        ' Seeds Msize so that the first rejected size edit reverts to the loaded value.
        Msize = Me.BSize.Text

        ret = GetPrivateProfileString("Baloon", "Array", "1,1,1,0,0,65,1,0,,,", tmpr, 255, GetAppFile("DrawEx.ini"))
        strArray = Split(tmpr.Substring(0, ret), vbNullChar)(0)

        ret = GetPrivateProfileString("Baloon", "ChSymb", "0", tmpr, 255, GetAppFile("DrawEx.ini"))
        retStr = tmpr.Substring(0, ret)   '文字列の方法でないとエラーになる
        If retStr = "1" Then
            Me.chkSymbol.Checked = True
        Else
            Me.chkSymbol.Checked = False
        End If

        ret = GetPrivateProfileString("Baloon", "LColor", "1", tmpr, 255, GetAppFile("DrawEx.ini"))
        ' The INI text is converted implicitly to the Integer colour number.
        G_DEF_COLOR_Line = tmpr.Substring(0, ret)

        ret = GetPrivateProfileString("Baloon", "TColor", "1", tmpr, 255, GetAppFile("DrawEx.ini"))
        G_DEF_COLOR_Moji = tmpr.Substring(0, ret)

        ' DropDownList blocks typed entries, and OwnerDrawFixed sends all painting to
        ' CmbLineColor_DrawItem.
        CmbLineColor.DropDownStyle = ComboBoxStyle.DropDownList
        CmbLineColor.DrawMode = DrawMode.OwnerDrawFixed
        ' The first entry's name follows MdMain.BW_MODE, in the same way GET_COLOR2(1) does.
        If (MdMain.BW_MODE = False) Then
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
        ' The list now has 17 entries: indices 0 to 15 stand for colours 1 to 16, and index 16
        ' opens the colour dialog.
        CmbLineColor.Items.Add("色選択")
        ' A colour of 16 or less selects index colour-1 (for example 5 selects 4). Otherwise an
        ' 18th entry is added at index 17 and the colour is remembered in CL_17_Line. Setting
        ' SelectedIndex raises SelectedIndexChanged, which works out the same colour again, so
        ' CL_17_Line must be set before index 17 is selected.
        If G_DEF_COLOR_Line <= 16 Then
            CmbLineColor.SelectedIndex = G_DEF_COLOR_Line - 1
        Else
            CmbLineColor.Items.Add("選択色")
            CL_17_Line = G_DEF_COLOR_Line
            CmbLineColor.SelectedIndex = 17
        End If

        CmbMojiColor.DropDownStyle = ComboBoxStyle.DropDownList
        CmbMojiColor.DrawMode = DrawMode.OwnerDrawFixed
        If (MdMain.BW_MODE = False) Then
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
        ' Same mapping for the text colour, using CL_17_Moji.
        If G_DEF_COLOR_Moji <= 16 Then
            CmbMojiColor.SelectedIndex = G_DEF_COLOR_Moji - 1
        Else
            CmbMojiColor.Items.Add("選択色")
            CL_17_Moji = G_DEF_COLOR_Moji
            CmbMojiColor.SelectedIndex = 17
        End If


        ' The application stays disabled while the form is open. btn_ok enables it only for a
        ' drawing session.
        MdrafEnable(False)
        ' HWND_TOPMOST together with the no-size and no-move flags keeps the dialog above other
        ' windows without changing its position or size.
        SetWindowPos(Me.Handle.ToInt32, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE + SWP_NOMOVE)

    End Sub

    'INIファイルの値から色情報を取得----
    Public Function GET_COLOR2(ByVal C_NO As Integer) As Color

        ' Maps a colour number to a Color. 1 gives white or black depending on MdMain.BW_MODE, 2
        ' to 249 give fixed values, and 250 to 255 give greys that also depend on BW_MODE. 256 to
        ' 263 read the user colours Color1 to Color8 from G_COLOR_INI, and any other number gives
        ' white or black. The DrawItem handlers call it with the number chosen in fmCOLOR_DLG.
        Select Case C_NO
            Case 1
                If (MdMain.BW_MODE = False) Then
                    Return Color.White                  '1:白
                Else
                    Return Color.Black                  '1:黒
                End If
            Case 2
                Return Color.Red                        '2:赤
            Case 3
                Return Color.Lime                       '3:緑 = 系
            Case 4
                Return Color.Yellow                     '4:黄
            Case 5
                Return Color.Blue                       '5:青
            Case 6
                Return Color.Magenta                    '6:紫
            Case 7
                Return Color.Cyan                       '7:水
            Case 8
                Return Color.FromArgb(128, 128, 128)    '8:灰
            Case 9
                Return Color.FromArgb(192, 192, 192)    '9:白灰

            Case 10
                Return Color.FromArgb(255, 0, 0)        '10 以下 円周の赤
            Case 11
                Return Color.FromArgb(255, 127, 127)    '11
            Case 12
                Return Color.FromArgb(204, 0, 0)        '12
            Case 13
                Return Color.FromArgb(204, 102, 102)    '13
            Case 14
                Return Color.FromArgb(153, 0, 0)        '14
            Case 15
                Return Color.FromArgb(153, 76, 76)      '15
            Case 16
                Return Color.FromArgb(127, 0, 0)        '16
            Case 17
                Return Color.FromArgb(127, 63, 63)      '17
            Case 18
                Return Color.FromArgb(76, 0, 0)          '18
            Case 19
                Return Color.FromArgb(76, 38, 38)        '19

            Case 20
                Return Color.FromArgb(255, 63, 0)        'マゼンダっぽい赤
            Case 21
                Return Color.FromArgb(255, 159, 127)
            Case 22
                Return Color.FromArgb(204, 51, 0)
            Case 23
                Return Color.FromArgb(204, 127, 102)
            Case 24
                Return Color.FromArgb(153, 38, 0)
            Case 25
                Return Color.FromArgb(153, 95, 76)
            Case 26
                Return Color.FromArgb(127, 31, 0)
            Case 27
                Return Color.FromArgb(127, 79, 63)
            Case 28
                Return Color.FromArgb(76, 19, 0)
            Case 29
                Return Color.FromArgb(76, 47, 38)

            Case 30
                Return Color.FromArgb(255, 127, 0)      'オレンジっぽい赤
            Case 31
                Return Color.FromArgb(255, 191, 127)
            Case 32
                Return Color.FromArgb(204, 102, 0)
            Case 33
                Return Color.FromArgb(204, 153, 102)
            Case 34
                Return Color.FromArgb(153, 76, 0)
            Case 35
                Return Color.FromArgb(153, 114, 76)
            Case 36
                Return Color.FromArgb(127, 63, 0)
            Case 37
                Return Color.FromArgb(127, 95, 63)
            Case 38
                Return Color.FromArgb(76, 38, 0)
            Case 39
                Return Color.FromArgb(76, 57, 38)

            Case 40
                Return Color.FromArgb(255, 191, 0)      '黄色っぽい赤
            Case 41
                Return Color.FromArgb(255, 223, 127)
            Case 42
                Return Color.FromArgb(204, 153, 0)
            Case 43
                Return Color.FromArgb(204, 178, 102)
            Case 44
                Return Color.FromArgb(153, 114, 0)
            Case 45
                Return Color.FromArgb(153, 133, 76)
            Case 46
                Return Color.FromArgb(127, 95, 0)
            Case 47
                Return Color.FromArgb(127, 111, 63)
            Case 48
                Return Color.FromArgb(76, 57, 0)
            Case 49
                Return Color.FromArgb(76, 66, 38)

            Case 50
                Return Color.FromArgb(255, 255, 0)      '黄系の緑
            Case 51
                Return Color.FromArgb(255, 255, 127)
            Case 52
                Return Color.FromArgb(204, 204, 0)
            Case 53
                Return Color.FromArgb(204, 204, 102)
            Case 54
                Return Color.FromArgb(153, 153, 0)
            Case 55
                Return Color.FromArgb(153, 153, 76)
            Case 56
                Return Color.FromArgb(127, 127, 0)
            Case 57
                Return Color.FromArgb(127, 127, 63)
            Case 58
                Return Color.FromArgb(76, 76, 0)
            Case 59
                Return Color.FromArgb(76, 76, 38)

            Case 60
                Return Color.FromArgb(191, 255, 0)      '黄色っぽい緑
            Case 61
                Return Color.FromArgb(223, 255, 127)
            Case 62
                Return Color.FromArgb(153, 204, 0)
            Case 63
                Return Color.FromArgb(178, 204, 102)
            Case 64
                Return Color.FromArgb(114, 153, 0)
            Case 65
                Return Color.FromArgb(133, 153, 76)
            Case 66
                Return Color.FromArgb(95, 127, 0)
            Case 67
                Return Color.FromArgb(111, 127, 63)
            Case 68
                Return Color.FromArgb(57, 76, 0)
            Case 69
                Return Color.FromArgb(66, 76, 38)

            Case 70
                Return Color.FromArgb(127, 255, 0)      '緑系の緑
            Case 71
                Return Color.FromArgb(191, 255, 127)
            Case 72
                Return Color.FromArgb(102, 204, 0)
            Case 73
                Return Color.FromArgb(153, 204, 102)
            Case 74
                Return Color.FromArgb(76, 153, 0)
            Case 75
                Return Color.FromArgb(114, 153, 76)
            Case 76
                Return Color.FromArgb(63, 127, 0)
            Case 77
                Return Color.FromArgb(95, 127, 63)
            Case 78
                Return Color.FromArgb(38, 76, 0)
            Case 79
                Return Color.FromArgb(57, 76, 38)

            Case 80
                Return Color.FromArgb(63, 255, 0)      '青っぽい緑
            Case 81
                Return Color.FromArgb(159, 255, 127)
            Case 82
                Return Color.FromArgb(51, 204, 0)
            Case 83
                Return Color.FromArgb(127, 204, 102)
            Case 84
                Return Color.FromArgb(38, 153, 0)
            Case 85
                Return Color.FromArgb(95, 153, 76)
            Case 86
                Return Color.FromArgb(31, 127, 0)
            Case 87
                Return Color.FromArgb(79, 127, 63)
            Case 88
                Return Color.FromArgb(19, 76, 0)
            Case 89
                Return Color.FromArgb(47, 76, 38)

            Case 90
                Return Color.FromArgb(0, 255, 0)   '円周の緑
            Case 91
                Return Color.FromArgb(127, 255, 127)
            Case 92
                Return Color.FromArgb(0, 204, 0)
            Case 93
                Return Color.FromArgb(102, 204, 102)
            Case 94
                Return Color.FromArgb(0, 153, 0)
            Case 95
                Return Color.FromArgb(76, 153, 76)
            Case 96
                Return Color.FromArgb(0, 127, 0)
            Case 97
                Return Color.FromArgb(63, 127, 63)
            Case 98
                Return Color.FromArgb(0, 76, 0)
            Case 99
                Return Color.FromArgb(38, 76, 38)

            Case 100
                Return Color.FromArgb(0, 255, 63)      '円周の緑
            Case 101
                Return Color.FromArgb(127, 255, 159)
            Case 102
                Return Color.FromArgb(0, 204, 51)
            Case 103
                Return Color.FromArgb(102, 204, 127)
            Case 104
                Return Color.FromArgb(0, 153, 38)
            Case 105
                Return Color.FromArgb(76, 153, 95)
            Case 106
                Return Color.FromArgb(0, 127, 31)
            Case 107
                Return Color.FromArgb(63, 127, 79)
            Case 108
                Return Color.FromArgb(0, 76, 19)
            Case 109
                Return Color.FromArgb(38, 76, 47)

            Case 110
                Return Color.FromArgb(0, 255, 127)      '旧選択色　緑
            Case 111
                Return Color.FromArgb(127, 255, 191)
            Case 112
                Return Color.FromArgb(0, 204, 102)
            Case 113
                Return Color.FromArgb(102, 204, 153)
            Case 114
                Return Color.FromArgb(0, 153, 76)
            Case 115
                Return Color.FromArgb(76, 153, 114)
            Case 116
                Return Color.FromArgb(0, 127, 63)
            Case 117
                Return Color.FromArgb(63, 127, 95)
            Case 118
                Return Color.FromArgb(0, 76, 38)
            Case 119
                Return Color.FromArgb(38, 76, 57)

            Case 120
                Return Color.FromArgb(0, 255, 191)      '水色っぽい緑
            Case 121
                Return Color.FromArgb(127, 255, 223)
            Case 122
                Return Color.FromArgb(0, 204, 153)
            Case 123
                Return Color.FromArgb(102, 204, 178)
            Case 124
                Return Color.FromArgb(0, 153, 114)
            Case 125
                Return Color.FromArgb(76, 153, 133)
            Case 126
                Return Color.FromArgb(0, 127, 95)
            Case 127
                Return Color.FromArgb(63, 127, 111)
            Case 128
                Return Color.FromArgb(0, 76, 57)
            Case 129
                Return Color.FromArgb(38, 76, 66)

            Case 130
                Return Color.FromArgb(0, 255, 255)      '水色系の緑
            Case 131
                Return Color.FromArgb(127, 255, 255)
            Case 132
                Return Color.FromArgb(0, 204, 204)
            Case 133
                Return Color.FromArgb(102, 204, 204)
            Case 134
                Return Color.FromArgb(0, 153, 153)
            Case 135
                Return Color.FromArgb(76, 153, 153)
            Case 136
                Return Color.FromArgb(0, 127, 127)
            Case 137
                Return Color.FromArgb(63, 127, 127)
            Case 138
                Return Color.FromArgb(0, 76, 76)
            Case 139
                Return Color.FromArgb(38, 76, 76)

            Case 140
                Return Color.FromArgb(0, 191, 255)      '青っぽい水色
            Case 141
                Return Color.FromArgb(127, 223, 255)
            Case 142
                Return Color.FromArgb(0, 153, 204)
            Case 143
                Return Color.FromArgb(102, 178, 204)
            Case 144
                Return Color.FromArgb(0, 114, 153)
            Case 145
                Return Color.FromArgb(76, 133, 153)
            Case 146
                Return Color.FromArgb(0, 95, 127)
            Case 147
                Return Color.FromArgb(63, 111, 127)
            Case 148
                Return Color.FromArgb(0, 57, 76)
            Case 149
                Return Color.FromArgb(38, 66, 76)

            Case 150
                Return Color.FromArgb(0, 127, 255)     '緑っぽい水色
            Case 151
                Return Color.FromArgb(127, 191, 255)
            Case 152
                Return Color.FromArgb(0, 102, 204)
            Case 153
                Return Color.FromArgb(102, 153, 204)
            Case 154
                Return Color.FromArgb(0, 76, 153)
            Case 155
                Return Color.FromArgb(76, 114, 153)
            Case 156
                Return Color.FromArgb(0, 63, 127)
            Case 157
                Return Color.FromArgb(63, 95, 127)
            Case 158
                Return Color.FromArgb(0, 38, 76)
            Case 159
                Return Color.FromArgb(38, 57, 76)

            Case 160
                Return Color.FromArgb(0, 63, 255)      '緑っぽい水色
            Case 161
                Return Color.FromArgb(127, 159, 255)
            Case 162
                Return Color.FromArgb(0, 51, 204)
            Case 163
                Return Color.FromArgb(102, 127, 204)
            Case 164
                Return Color.FromArgb(0, 38, 153)
            Case 165
                Return Color.FromArgb(76, 95, 153)
            Case 166
                Return Color.FromArgb(0, 31, 127)
            Case 167
                Return Color.FromArgb(63, 79, 127)
            Case 168
                Return Color.FromArgb(0, 19, 76)
            Case 169
                Return Color.FromArgb(38, 47, 76)

            Case 170
                Return Color.FromArgb(0, 0, 255)     '円周の青
            Case 171
                Return Color.FromArgb(127, 127, 255)
            Case 172
                Return Color.FromArgb(0, 0, 204)
            Case 173
                Return Color.FromArgb(102, 102, 204)
            Case 174
                Return Color.FromArgb(0, 0, 153)
            Case 175
                Return Color.FromArgb(76, 76, 153)
            Case 176
                Return Color.FromArgb(0, 0, 127)
            Case 177
                Return Color.FromArgb(63, 63, 127)
            Case 178
                Return Color.FromArgb(0, 0, 76)
            Case 179
                Return Color.FromArgb(38, 38, 76)

            Case 180
                Return Color.FromArgb(63, 0, 255)      '緑っぽい青
            Case 181
                Return Color.FromArgb(159, 127, 255)
            Case 182
                Return Color.FromArgb(51, 0, 204)
            Case 183
                Return Color.FromArgb(127, 102, 204)
            Case 184
                Return Color.FromArgb(38, 0, 153)
            Case 185
                Return Color.FromArgb(95, 76, 153)
            Case 186
                Return Color.FromArgb(31, 0, 127)
            Case 187
                Return Color.FromArgb(79, 63, 127)
            Case 188
                Return Color.FromArgb(19, 0, 76)
            Case 189
                Return Color.FromArgb(47, 38, 76)

            Case 190
                Return Color.FromArgb(127, 0, 255)     '青系の紫
            Case 191
                Return Color.FromArgb(191, 127, 255)
            Case 192
                Return Color.FromArgb(102, 0, 204)
            Case 193
                Return Color.FromArgb(153, 102, 204)
            Case 194
                Return Color.FromArgb(76, 0, 153)
            Case 195
                Return Color.FromArgb(114, 76, 153)
            Case 196
                Return Color.FromArgb(63, 0, 127)
            Case 197
                Return Color.FromArgb(95, 63, 127)
            Case 198
                Return Color.FromArgb(38, 0, 76)
            Case 199
                Return Color.FromArgb(57, 38, 76)

            Case 200
                Return Color.FromArgb(191, 0, 255)       '青っぽい紫
            Case 201
                Return Color.FromArgb(223, 127, 255)
            Case 202
                Return Color.FromArgb(153, 0, 204)
            Case 203
                Return Color.FromArgb(178, 102, 204)
            Case 204
                Return Color.FromArgb(114, 0, 153)
            Case 205
                Return Color.FromArgb(133, 76, 153)
            Case 206
                Return Color.FromArgb(95, 0, 127)
            Case 207
                Return Color.FromArgb(111, 63, 127)
            Case 208
                Return Color.FromArgb(57, 0, 76)
            Case 209
                Return Color.FromArgb(66, 38, 76)

            Case 210
                Return Color.FromArgb(255, 0, 255)       '円周の紫
            Case 211
                Return Color.FromArgb(255, 127, 255)
            Case 212
                Return Color.FromArgb(204, 0, 204)
            Case 213
                Return Color.FromArgb(204, 102, 204)
            Case 214
                Return Color.FromArgb(153, 0, 153)
            Case 215
                Return Color.FromArgb(153, 76, 153)
            Case 216
                Return Color.FromArgb(127, 0, 127)
            Case 217
                Return Color.FromArgb(127, 63, 127)
            Case 218
                Return Color.FromArgb(76, 0, 76)
            Case 219
                Return Color.FromArgb(76, 38, 76)

            Case 220
                Return Color.FromArgb(255, 0, 191)       '赤っぽい紫
            Case 221
                Return Color.FromArgb(255, 127, 223)
            Case 222
                Return Color.FromArgb(204, 0, 153)
            Case 223
                Return Color.FromArgb(204, 102, 178)
            Case 224
                Return Color.FromArgb(153, 0, 114)
            Case 225
                Return Color.FromArgb(153, 76, 133)
            Case 226
                Return Color.FromArgb(127, 0, 95)
            Case 227
                Return Color.FromArgb(127, 63, 111)
            Case 228
                Return Color.FromArgb(76, 0, 57)
            Case 229
                Return Color.FromArgb(76, 38, 66)

            Case 230
                Return Color.FromArgb(255, 0, 127)       '赤っぽい紫
            Case 231
                Return Color.FromArgb(255, 127, 191)
            Case 232
                Return Color.FromArgb(204, 0, 102)
            Case 233
                Return Color.FromArgb(204, 102, 153)
            Case 234
                Return Color.FromArgb(153, 0, 76)
            Case 235
                Return Color.FromArgb(153, 76, 114)
            Case 236
                Return Color.FromArgb(127, 0, 63)
            Case 237
                Return Color.FromArgb(127, 63, 95)
            Case 238
                Return Color.FromArgb(76, 0, 38)
            Case 239
                Return Color.FromArgb(76, 38, 57)

            Case 240
                Return Color.FromArgb(255, 0, 63)       '赤っぽい紫
            Case 241
                Return Color.FromArgb(255, 127, 159)
            Case 242
                Return Color.FromArgb(204, 0, 51)
            Case 243
                Return Color.FromArgb(204, 102, 127)
            Case 244
                Return Color.FromArgb(153, 0, 38)
            Case 245
                Return Color.FromArgb(153, 76, 95)
            Case 246
                Return Color.FromArgb(127, 0, 31)
            Case 247
                Return Color.FromArgb(127, 63, 79)
            Case 248
                Return Color.FromArgb(76, 0, 19)
            Case 249
                Return Color.FromArgb(76, 38, 47)

            Case 250
                If (MdMain.BW_MODE = False) Then
                    Return Color.FromArgb(51, 51, 51)     '濃灰色
                Else
                    Return Color.FromArgb(0, 0, 0)        '黒
                End If
            Case 251
                If (MdMain.BW_MODE = False) Then
                    Return Color.FromArgb(91, 91, 91)
                Else
                    Return Color.FromArgb(45, 45, 45)
                End If
            Case 252
                If (MdMain.BW_MODE = False) Then
                    Return Color.FromArgb(132, 132, 132)
                Else
                    Return Color.FromArgb(91, 91, 91)
                End If
            Case 253
                If (MdMain.BW_MODE = False) Then
                    Return Color.FromArgb(173, 173, 173)
                Else
                    Return Color.FromArgb(137, 137, 137)
                End If
            Case 254
                If (MdMain.BW_MODE = False) Then
                    Return Color.FromArgb(214, 214, 214)
                Else
                    Return Color.FromArgb(183, 183, 183)
                End If
            Case 255
                If (MdMain.BW_MODE = False) Then
                    Return Color.FromArgb(255, 255, 255)      '白灰色
                Else
                    Return Color.FromArgb(229, 229, 229)      '白灰色
                End If
            ' The user colour is stored as "R G B" separated by spaces. Example: "255 128 0" gives
            ' (255, 128, 0). An empty result, fewer than three parts, a non-integer part or a
            ' component outside 0 to 255 makes FromArgb or the indexing throw, and the Catch
            ' returns white or black.
            Case 256
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color1", G_COLOR_INI, "")
                If strC = "" Then
                    If (MdMain.BW_MODE = False) Then
                        Return Color.White
                    Else
                        Return Color.Black                  '1:黒
                    End If
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                        Return Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                    Catch ex As Exception
                        If (MdMain.BW_MODE = False) Then
                            Return Color.White
                        Else
                            Return Color.Black                  '1:黒
                        End If
                    End Try
                End If
            ' Same parsing and fallback as 256, using the Color2 entry.
            Case 257
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color2", G_COLOR_INI, "")
                If strC = "" Then
                    If (MdMain.BW_MODE = False) Then
                        Return Color.White
                    Else
                        Return Color.Black                  '1:黒
                    End If
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                        Return Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                    Catch ex As Exception
                        If (MdMain.BW_MODE = False) Then
                            Return Color.White
                        Else
                            Return Color.Black                  '1:黒
                        End If
                    End Try
                End If
            ' Same as 256, using Color3.
            Case 258
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color3", G_COLOR_INI, "")
                If strC = "" Then
                    If (MdMain.BW_MODE = False) Then
                        Return Color.White
                    Else
                        Return Color.Black                  '1:黒
                    End If
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                        Return Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                    Catch ex As Exception
                        If (MdMain.BW_MODE = False) Then
                            Return Color.White
                        Else
                            Return Color.Black                  '1:黒
                        End If
                    End Try
                End If

            ' Same as 256, using Color4.
            Case 259
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color4", G_COLOR_INI, "")
                If strC = "" Then
                    If (MdMain.BW_MODE = False) Then
                        Return Color.White
                    Else
                        Return Color.Black                  '1:黒
                    End If
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                        Return Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                    Catch ex As Exception
                        If (MdMain.BW_MODE = False) Then
                            Return Color.White
                        Else
                            Return Color.Black                  '1:黒
                        End If
                    End Try
                End If
            ' Same as 256, using Color5.
            Case 260
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color5", G_COLOR_INI, "")
                If strC = "" Then
                    If (MdMain.BW_MODE = False) Then
                        Return Color.White
                    Else
                        Return Color.Black                  '1:黒
                    End If
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                        Return Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                    Catch ex As Exception
                        If (MdMain.BW_MODE = False) Then
                            Return Color.White
                        Else
                            Return Color.Black                  '1:黒
                        End If
                    End Try
                End If
            ' Same as 256, using Color6.
            Case 261
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color6", G_COLOR_INI, "")
                If strC = "" Then
                    If (MdMain.BW_MODE = False) Then
                        Return Color.White
                    Else
                        Return Color.Black                  '1:黒
                    End If
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                        Return Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                    Catch ex As Exception
                        If (MdMain.BW_MODE = False) Then
                            Return Color.White
                        Else
                            Return Color.Black                  '1:黒
                        End If
                    End Try
                End If
            ' Same as 256, using Color7.
            Case 262
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color7", G_COLOR_INI, "")
                If strC = "" Then
                    If (MdMain.BW_MODE = False) Then
                        Return Color.White
                    Else
                        Return Color.Black                  '1:黒
                    End If
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                        Return Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                    Catch ex As Exception
                        If (MdMain.BW_MODE = False) Then
                            Return Color.White
                        Else
                            Return Color.Black                  '1:黒
                        End If
                    End Try
                End If
            ' Same as 256, using Color8.
            Case 263
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color8", G_COLOR_INI, "")
                If strC = "" Then
                    If (MdMain.BW_MODE = False) Then
                        Return Color.White
                    Else
                        Return Color.Black                  '1:黒
                    End If
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                        Return Color.FromArgb(oldrgbR, oldrgbG, oldrgbB)
                    Catch ex As Exception
                        If (MdMain.BW_MODE = False) Then
                            Return Color.White
                        Else
                            Return Color.Black                  '1:黒
                        End If
                    End Try
                End If
            ' Covers 0, negative numbers and anything above 263.
            Case Else
                If (MdMain.BW_MODE = False) Then
                    Return Color.White
                Else
                    Return Color.Black                  '1:黒
                End If
        End Select
    End Function

    ''' <summary>
    ''' Turns the selected entry into G_DEF_COLOR_Line. Indices 0 to 15 give colours 1 to 16, index
    ''' 16 opens fmCOLOR_DLG, and index 17 gives the remembered extended colour.
    ''' </summary>
    Private Sub CmbLineColor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbLineColor.SelectedIndexChanged
        If CmbLineColor.SelectedIndex < 16 Then
            G_DEF_COLOR_Line = CmbLineColor.SelectedIndex + 1                     '色の設定
        ElseIf CmbLineColor.SelectedIndex = 16 Then
            Dim frmColor As New fmCOLOR_DLG
            ' The dialog opens on the current extended colour, for example 36 opens it on 20, or
            ' on 1 when a basic colour is in use.
            If G_DEF_COLOR_Line > 16 Then
                frmColor.COLOR_NO = G_DEF_COLOR_Line - 16
            Else
                frmColor.COLOR_NO = 1
            End If
            frmColor.ShowDialog()
            ' OK stores 16 plus the chosen number. Example: 20 gives 36.
            If frmColor.OK_FLG = True Then
                ' Entry 17 is added only once. Later picks reuse it.
                If CmbLineColor.Items.Count < 18 Then
                    CmbLineColor.Items.Add("選択色")
                    G_DEF_COLOR_Line = frmColor.COLOR_NO + 16
                    CL_17_Line = G_DEF_COLOR_Line
                    ' Selecting index 17 runs this handler again, and that nested run copies
                    ' CL_17_Line into G_DEF_COLOR_Line, so CL_17_Line is assigned first.
                    CmbLineColor.SelectedIndex = 17
                Else
                    G_DEF_COLOR_Line = frmColor.COLOR_NO + 16
                    CL_17_Line = G_DEF_COLOR_Line
                    CmbLineColor.SelectedIndex = 17
                End If
            Else
                ' Cancel selects the entry for the colour that was in use before, so index 16 does
                ' not stay selected.
                If G_DEF_COLOR_Line <= 16 Then
                    CmbLineColor.SelectedIndex = G_DEF_COLOR_Line - 1
                Else
                    CL_17_Line = G_DEF_COLOR_Line
                    CmbLineColor.SelectedIndex = 17
                End If
            End If
        End If

        ' Covers the user picking entry 17 directly and the nested run started above.
        If CmbLineColor.SelectedIndex = 17 Then
            G_DEF_COLOR_Line = CL_17_Line
        End If

    End Sub

    ''' <summary>
    ''' Mirrors CmbLineColor_SelectedIndexChanged for the text colour, using G_DEF_COLOR_Moji and
    ''' CL_17_Moji.
    ''' </summary>
    Private Sub CmbMojiColor_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbMojiColor.SelectedIndexChanged

        ' Indices 0 to 15 give colours 1 to 16.
        If CmbMojiColor.SelectedIndex < 16 Then
            G_DEF_COLOR_Moji = CmbMojiColor.SelectedIndex + 1                     '色の設定
        ElseIf CmbMojiColor.SelectedIndex = 16 Then
            Dim frmColor As New fmCOLOR_DLG
            If G_DEF_COLOR_Moji > 16 Then
                frmColor.COLOR_NO = G_DEF_COLOR_Moji - 16
            Else
                frmColor.COLOR_NO = 1
            End If
            frmColor.ShowDialog()
            ' OK stores 16 plus the dialog number. CL_17_Moji is set before index 17 is selected,
            ' for the same nested-handler reason as in the line-colour list.
            If frmColor.OK_FLG = True Then
                If CmbMojiColor.Items.Count < 18 Then
                    CmbMojiColor.Items.Add("選択色")
                    G_DEF_COLOR_Moji = frmColor.COLOR_NO + 16
                    CL_17_Moji = G_DEF_COLOR_Moji
                    CmbMojiColor.SelectedIndex = 17
                Else
                    G_DEF_COLOR_Moji = frmColor.COLOR_NO + 16
                    CL_17_Moji = G_DEF_COLOR_Moji
                    CmbMojiColor.SelectedIndex = 17
                End If
            Else
                ' Cancel selects the entry for the previous colour again.
                If G_DEF_COLOR_Moji <= 16 Then
                    CmbMojiColor.SelectedIndex = G_DEF_COLOR_Moji - 1
                Else
                    CL_17_Moji = G_DEF_COLOR_Moji
                    CmbMojiColor.SelectedIndex = 17
                End If
            End If
        End If

        ' Index 17 always means the remembered extended text colour.
        If CmbMojiColor.SelectedIndex = 17 Then
            G_DEF_COLOR_Moji = CL_17_Moji
        End If
    End Sub

    ''' <summary>
    ''' Paints one list entry as a swatch 8 pixels high, inset from the item bounds. When e.Index is
    ''' -1 no case matches, so only the background and the focus rectangle are drawn.
    ''' </summary>
    Private Sub CmbLineColor_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles CmbLineColor.DrawItem
        Dim rect As Rectangle
        e.DrawBackground()
        rect = New Rectangle(e.Bounds.X + 5, e.Bounds.Y + 2, e.Bounds.Width - 10, 8)
        Select Case e.Index
            ' Entry 0 follows MdMain.BW_MODE. The outline is black in both cases, so a white
            ' swatch stays visible.
            Case 0
                If (MdMain.BW_MODE = False) Then
                    e.Graphics.FillRectangle(Brushes.White, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                Else
                    e.Graphics.FillRectangle(Brushes.Black, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                End If
            Case 1
                e.Graphics.FillRectangle(Brushes.Red, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            ' Brushes made here are disposed after use. The shared system Brushes are not
            ' disposed.
            Case 2
                Dim br As New SolidBrush(Color.FromArgb(0, 255, 0))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 3
                e.Graphics.FillRectangle(Brushes.Yellow, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            Case 4
                e.Graphics.FillRectangle(Brushes.Blue, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            Case 5
                Dim br As New SolidBrush(Color.FromArgb(255, 0, 255))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 6
                e.Graphics.FillRectangle(Brushes.Cyan, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            Case 7
                e.Graphics.FillRectangle(Brushes.Gray, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            ' Entries 8 to 15 paint the user colours Color1 to Color8, read from G_COLOR_INI on
            ' every paint. An empty or unreadable entry paints black.
            Case 8
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color1", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            ' Same as entry 8, using Color2.
            Case 9
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color2", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            ' Same as entry 8, using Color3.
            Case 10
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color3", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            ' Same as entry 8, using Color4.
            Case 11
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color4", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            ' Same as entry 8, using Color5.
            Case 12
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color5", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            ' Same as entry 8, using Color6.
            Case 13
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color6", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()

            ' Same as entry 8, using Color7.
            Case 14
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color7", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            ' Same as entry 8, using Color8.
            Case 15
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color8", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    'この場所が、RGB値を処理している場所なり
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            ' Entry 16 shows text instead of a swatch, because it opens the colour dialog.
            Case 16
                Dim aFont As New Font("MSゴシック", 8)
                Dim text As String = "色選択..."
                e.Graphics.DrawString(text, aFont, Brushes.Black, e.Bounds.X + 1, e.Bounds.Y + 1)
                aFont.Dispose()
        End Select
        ' Entry 17 paints the extended colour. CL_17_Line minus 16 is the dialog number, which
        ' GET_COLOR2 turns into a Color. Example: 36 gives GET_COLOR2(20).
        If (e.Index > 16) Then
            Dim LineCol1 As Integer
            LineCol1 = CL_17_Line

            If CL_17_Line > 16 Then
                LineCol1 = LineCol1 - 16
            End If
            Dim br As New SolidBrush(GET_COLOR2(LineCol1))
            If (LineCol1 = 1) Then
                If (MdMain.BW_MODE = False) Then
                    e.Graphics.FillRectangle(Brushes.White, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                Else
                    e.Graphics.FillRectangle(Brushes.Black, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                End If
            Else
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            End If
            br.Dispose()
        End If
        ' Drawn last so the focus outline sits on top of the swatch.
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Mirrors CmbLineColor_DrawItem for the text-colour list. Only entry 17 differs, using
    ''' CL_17_Moji.
    ''' </summary>
    Private Sub CmbMojiColor_DrawItem(sender As System.Object, e As System.Windows.Forms.DrawItemEventArgs) Handles CmbMojiColor.DrawItem
        Dim rect As Rectangle
        e.DrawBackground()
        rect = New Rectangle(e.Bounds.X + 5, e.Bounds.Y + 2, e.Bounds.Width - 10, 8)
        Select Case e.Index
            Case 0
                If (MdMain.BW_MODE = False) Then
                    e.Graphics.FillRectangle(Brushes.White, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                Else
                    e.Graphics.FillRectangle(Brushes.Black, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                End If
            Case 1
                e.Graphics.FillRectangle(Brushes.Red, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            Case 2
                Dim br As New SolidBrush(Color.FromArgb(0, 255, 0))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 3
                e.Graphics.FillRectangle(Brushes.Yellow, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            Case 4
                e.Graphics.FillRectangle(Brushes.Blue, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            Case 5
                Dim br As New SolidBrush(Color.FromArgb(255, 0, 255))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 6
                e.Graphics.FillRectangle(Brushes.Cyan, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            Case 7
                e.Graphics.FillRectangle(Brushes.Gray, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            ' Entries 8 to 15 paint the user colours Color1 to Color8, falling back to black.
            Case 8
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color1", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 9
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color2", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 10
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color3", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 11
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color4", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 12
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color5", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 13
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color6", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()

            Case 14
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color7", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            Case 15
                Dim strC As String
                Dim sRGB() As String
                Dim oldrgbR As Integer, oldrgbG As Integer, oldrgbB As Integer
                strC = GetINIString("UserColor", "Color8", G_COLOR_INI, "")
                If strC = "" Then
                    oldrgbR = 0
                    oldrgbG = 0
                    oldrgbB = 0
                Else
                    'この場所が、RGB値を処理している場所なり
                    sRGB = strC.Split(" "c)
                    Try
                        oldrgbR = CInt(sRGB(0))
                        oldrgbG = CInt(sRGB(1))
                        oldrgbB = CInt(sRGB(2))
                    Catch ex As Exception
                        oldrgbR = 0
                        oldrgbG = 0
                        oldrgbB = 0
                    End Try
                End If
                Dim br As New SolidBrush(Color.FromArgb(oldrgbR, oldrgbG, oldrgbB))
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
                br.Dispose()
            ' Entry 16 shows the dialog label.
            Case 16
                Dim aFont As New Font("MSゴシック", 8)
                Dim text As String = "色選択..."
                e.Graphics.DrawString(text, aFont, Brushes.Black, e.Bounds.X + 1, e.Bounds.Y + 1)
                aFont.Dispose()
        End Select
        ' Entry 17 paints the extended text colour by passing CL_17_Moji minus 16 to GET_COLOR2.
        If (e.Index > 16) Then
            Dim MojiCol1 As Integer
            MojiCol1 = CL_17_Moji

            If CL_17_Moji > 16 Then
                MojiCol1 = MojiCol1 - 16
            End If
            Dim br As New SolidBrush(GET_COLOR2(MojiCol1))
            If (MojiCol1 = 1) Then
                If (MdMain.BW_MODE = False) Then
                    e.Graphics.FillRectangle(Brushes.White, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                Else
                    e.Graphics.FillRectangle(Brushes.Black, rect)
                    e.Graphics.DrawRectangle(Pens.Black, rect)
                End If
            Else
                e.Graphics.FillRectangle(br, rect)
                e.Graphics.DrawRectangle(Pens.Black, rect)
            End If
            br.Dispose()
        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Holds the values that DrawBaloon reads with GetDefPCspec and GetDefPFont, in that argument
    ''' order. They are passed unchanged to SetDefTCspec and SetDefTfont.
    ''' </summary>
    Structure PntrDef
        Public h As Double
        Public w As Double
        Public vi As Double
        Public hi As Double
        Public sl As Double
        Public Font As String
    End Structure
End Class
