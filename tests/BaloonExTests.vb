Imports BaloonEx

''' <summary>
''' Each test starts a Session whose settings text becomes the ini file that fmMain reads when it
''' opens, so the keys below are the values the dialog starts with.
''' </summary>
Public Class BaloonExTests
    ''' <summary>
    ''' The Array fields are, in order: type (1 for numbers, 0 for letters), first number, step,
    ''' zero-pad width, full-width digit flag, letter start, letter step, affix flag, header and
    ''' footer. The colour keys are one more than the list index, so LColor=2 selects line index 1
    ''' and TColor=9 selects text index 8.
    ''' </summary>
    Const Settings As String = "[Baloon]" & vbCrLf & "MODE=0" & vbCrLf & "POLY=6" & vbCrLf & "SIZE=7" & vbCrLf & "TEXT=日本語テキスト" & vbCrLf &
        "Array=1,5,1,2,1,65,1,1,<,>" & vbCrLf & "ChSymb=0" & vbCrLf & "LColor=2" & vbCrLf & "TColor=9" & vbCrLf

    <Fact>
    Public Sub OpeningRestoresSettingsAndCancelWritesThemBack()
        Using s As New Session(Settings)
            Dim frm = s.Start(New fmMain)
            Assert.True(frm.InputMode0.Checked)
            Assert.Equal("6", frm.SetPoly.Text)
            Assert.Equal("7", frm.BSize.Text)
            Assert.Equal("日本語テキスト", frm.BText.Text)
            Assert.False(frm.chkSymbol.Checked)
            Assert.Equal(1, frm.CmbLineColor.SelectedIndex)
            Assert.Equal(8, frm.CmbMojiColor.SelectedIndex)
            ' The CAD stays disabled for as long as the dialog is open.
            Assert.False(s.Cad.Enable)

            frm.BText.Text = "変更"
            frm.InputMode1.Checked = True
            frm.chkSymbol.Checked = True
            ' Cancel still saves. The edited fields come back as TEXT=変更, MODE=1 and ChSymb=1, and
            ' the untouched Array and TColor are written back as they were loaded.
            frm.btn_can.PerformClick()

            Assert.True(s.Cad.Enable)
            Dim ini = File.ReadAllText(s.IniFile)
            Assert.Contains("TEXT=変更", ini)
            Assert.Contains("MODE=1", ini)
            Assert.Contains("ChSymb=1", ini)
            Assert.Contains("Array=1,5,1,2,1,65,1,1,<,>", ini)
            Assert.Contains("TColor=9", ini)
        End Using
    End Sub
End Class

Public Class BaloonExPlacementTests
    ''' <summary>
    ''' Fixed-text mode with a six-sided balloon of size 10 and the text ABC.
    ''' </summary>
    Const TextMode As String = "[Baloon]" & vbCrLf & "MODE=0" & vbCrLf & "POLY=6" & vbCrLf & "SIZE=10" & vbCrLf & "TEXT=ABC" & vbCrLf

    <Fact>
    Public Sub OkPlacesOneBalloonPerPairOfPicks()
        ' Picks come in pairs, leader start first and centre second: (20,0) with (0,0), then
        ' (50,50) with (40,40). The trailing "2" entry follows the last pair.
        Using s As New Session(TextMode, "20 0" & vbLf & "0 0" & vbLf & "50 50" & vbLf & "40 40" & vbLf & "2" & vbLf)
            Dim frm = s.Start(New BaloonEx.fmMain)
            ' The drawn colour number is the list index plus one, so line index 3 gives color=4
            ' and text index 5 gives color=6.
            frm.CmbLineColor.SelectedIndex = 3
            frm.CmbMojiColor.SelectedIndex = 5
            frm.btn_ok.PerformClick()

            ' With SIZE=10 the vertices lie 10 from the centre, and the first one is straight
            ' above it. The next is (10·cos150°, 10·sin150°) = (-8.660254,5). The leader from
            ' (20,0) stops on the flat right side at x = 8.660254, the apothem.
            Assert.Equal({
                "TEXT (0,0) ""ABC"" color=6",
                "LINE (0,10) (-8.660254,5) color=4", "LINE (-8.660254,5) (-8.660254,-5) color=4", "LINE (-8.660254,-5) (0,-10) color=4",
                "LINE (0,-10) (8.660254,-5) color=4", "LINE (8.660254,-5) (8.660254,5) color=4", "LINE (8.660254,5) (0,10) color=4",
                "LLIN (20,0) (8.660254,0) color=4"}, s.Lines().Take(8))
            ' Each balloon is one text, six sides and one leader, so the second balloon's text is
            ' at index 8 and its leader at index 15. Its 45° leader meets the side 8.660254/cos15°
            ' ≈ 8.966 from the centre, which gives 40 + 8.966·cos45° ≈ 46.339746.
            Assert.Equal({"TEXT (40,40) ""ABC"" color=6", "LLIN (50,50) (46.339746,46.339746) color=4"}, {s.Lines()(8), s.Lines()(15)})
            Assert.Equal(16, s.Drawing.Count)
            ' After OK the dialog stays open and the CAD stays disabled, so more placements can
            ' follow.
            Assert.True(frm.Visible)
            Assert.False(s.Cad.Enable)
        End Using
    End Sub

    <Fact>
    Public Sub LeaderTowardsAVertexEndsAtThatVertex()
        ' With POLY=4 one vertex lies on the positive x axis at (10,0), so a leader running along
        ' that axis ends on the vertex itself. With no LColor key the colour is 1.
        Using s As New Session("[Baloon]" & vbCrLf & "POLY=4" & vbCrLf & "SIZE=10" & vbCrLf, "20 0" & vbLf & "0 0" & vbLf & "2" & vbLf)
            s.Start(New BaloonEx.fmMain).btn_ok.PerformClick()

            Assert.Equal("LLIN (20,0) (10,0) color=1", s.Lines().Last())
        End Using
    End Sub

    <Fact>
    Public Sub SequenceNumbersAreNotUsedUpByACancelledPlacement()
        ' The lone "0" after the second pick of the second pair is the entry that cancels that
        ' placement. The next pair, (30,0) with (10,0), still receives the number directly after
        ' the first one.
        Dim picks = "20 0" & vbLf & "0 0" & vbLf & "20 0" & vbLf & "0" & vbLf & "30 0" & vbLf & "10 0" & vbLf & "2" & vbLf
        Using s As New Session("[Baloon]" & vbCrLf & "MODE=1" & vbCrLf & "Array=1,5,1,2,1,65,1,1,<,>" & vbCrLf, picks)
            s.Start(New BaloonEx.fmMain).btn_ok.PerformClick()

            ' Start 5, step 1, pad width 2 and the full-width flag give ０５ and then ０６, each
            ' wrapped in the < and > affixes.
            Assert.Equal({"TEXT (0,0) ""<０５>"" color=1", "TEXT (10,0) ""<０６>"" color=1"}, s.Lines().Where(Function(l) l.StartsWith("TEXT")))
        End Using
    End Sub

    <Fact>
    Public Sub SequenceNumbersNeedNoTextStart()
        ' An empty letter-start field does not stop numbering. Field five is 0, so the digits are
        ' half-width, and the affix flag is 0, so nothing wraps them.
        Using s As New Session("[Baloon]" & vbCrLf & "MODE=1" & vbCrLf & "Array=1,5,1,2,0,,1,0,," & vbCrLf, "20 0" & vbLf & "0 0" & vbLf)
            s.Start(New BaloonEx.fmMain).btn_ok.PerformClick()

            Assert.Equal("TEXT (0,0) ""05"" color=1", s.Lines()(0))
        End Using
    End Sub

    <Fact>
    Public Sub SequenceLettersAdvanceByTheStep()
        ' Letter type starting at A1y with step 2. Only the last letter advances, and it wraps
        ' within the lowercase range, y → z → a, which gives A1a.
        Using s As New Session("[Baloon]" & vbCrLf & "MODE=1" & vbCrLf & "Array=0,1,1,0,0,A1y,2,0,," & vbCrLf, "20 0" & vbLf & "0 0" & vbLf & "30 0" & vbLf & "10 0" & vbLf)
            s.Start(New BaloonEx.fmMain).btn_ok.PerformClick()

            Assert.Equal({"TEXT (0,0) ""A1y"" color=1", "TEXT (10,0) ""A1a"" color=1"}, s.Lines().Where(Function(l) l.StartsWith("TEXT")))
        End Using
    End Sub

    <Fact>
    Public Sub BlockLeavesOneSymbolPerBalloonAndNoFile()
        ' ChSymb=1 groups each balloon's eight pieces into a single entity.
        Using s As New Session(TextMode & "ChSymb=1" & vbCrLf, "20 0" & vbLf & "0 0" & vbLf & "30 0" & vbLf & "10 0" & vbLf)
            s.Start(New BaloonEx.fmMain).btn_ok.PerformClick()

            Assert.Equal(2, s.Drawing.Count)
            Assert.All(s.Drawing, Sub(ent) Assert.Equal(8, ent.Parts.Count))
            ' The block is built without leaving a BaloonEx.SYD file in the temp folder.
            Assert.False(File.Exists(Path.Combine(Path.GetTempPath(), "BaloonEx.SYD")))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyTextIsRefused()
        ' An empty TEXT in fixed-text mode shows exactly one message and draws nothing.
        Using s As New Session("[Baloon]" & vbCrLf & "TEXT=" & vbCrLf, "20 0" & vbLf & "0 0" & vbLf)
            Dim frm = s.Start(New BaloonEx.fmMain)
            frm.btn_ok.PerformClick()

            Assert.Equal({"文字を入力してください。"}, s.Messages)
            Assert.Empty(s.Drawing)
        End Using
    End Sub

    <Fact>
    Public Sub SizeOutsideTheRangeBringsBackTheLastAcceptedSize()
        ' The accepted range is 1.0E-3 to 100000. "abc" gets the number prompt and brings back 7.
        ' After 20 is accepted, both 100001 and 0.0000001 get the range message and bring back 20,
        ' the last accepted value rather than the loaded one.
        Using s As New Session("[Baloon]" & vbCrLf & "SIZE=7" & vbCrLf)
            Dim frm = s.Start(New BaloonEx.fmMain)
            s.Enter(frm.BSize, "abc")
            Assert.Equal("7", frm.BSize.Text)
            s.Enter(frm.BSize, "20")
            s.Enter(frm.BSize, "100001")
            Assert.Equal("20", frm.BSize.Text)
            s.Enter(frm.BSize, "0.0000001")
            Assert.Equal("20", frm.BSize.Text)
            Assert.Equal({"数値を入力してください。", "入力範囲は1.0E-3≦サイズ≦100000です。", "入力範囲は1.0E-3≦サイズ≦100000です。"}, s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub LongTextIsCutTo254Characters()
        ' Entering 300 characters leaves 254 and shows a single message.
        Using s As New Session()
            Dim frm = s.Start(New BaloonEx.fmMain)
            s.Enter(frm.BText, New String("あ"c, 300))
            Assert.Equal(New String("あ"c, 254), frm.BText.Text)
            Assert.StartsWith("入力文字列の最大長は254文字までです。", s.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub ModeButtonsEnableTheTextOrTheSetup()
        Using s As New Session()
            Dim frm = s.Start(New BaloonEx.fmMain)
            ' Sequence mode (InputMode1) disables the free text box and enables the setup button;
            ' mode 0 reverses both.
            frm.InputMode1.Checked = True
            Assert.False(frm.BText.Enabled)
            Assert.True(frm.cmdSetUp.Enabled)
            frm.InputMode0.Checked = True
            Assert.True(frm.BText.Enabled)
            Assert.False(frm.cmdSetUp.Enabled)
        End Using
    End Sub
End Class
