Imports DatumTarget

Public Class DatumTargetTests
    ''' <summary>
    ''' The option buttons map inversely to the keys: Opt1=0 checks Option1_1 and Opt2=1 checks
    ''' Option2_0. TextU fills Text1 and SIZE fills MakrSize, while LColor=3 and TColor=5 select
    ''' indexes 2 and 4.
    ''' </summary>
    Const Settings As String = "[2BAL]" & vbCrLf & "Opt1=0" & vbCrLf & "Opt2=1" & vbCrLf & "TextU=データム" & vbCrLf & "TextD=B" & vbCrLf &
        "SIZE=12" & vbCrLf & "Bal2U=1,8,2,3,0,65,1,0,,," & vbCrLf & "ChSymb=1" & vbCrLf & "LColor=3" & vbCrLf & "TColor=5" & vbCrLf

    <Fact>
    Public Sub OpeningRestoresSettingsAndCancelWritesThemBack()
        Using s As New Session(Settings)
            Dim frm = s.Start(New fmMain)
            Assert.True(frm.Option1_1.Checked)
            Assert.True(frm.Option2_0.Checked)
            Assert.Equal("データム", frm.Text1.Text)
            Assert.Equal("12", frm.MakrSize.Text)
            Assert.True(frm.chkSymbol.Checked)
            Assert.Equal(2, frm.CmbLineColor.SelectedIndex)
            Assert.Equal(4, frm.CmbMojiColor.SelectedIndex)
            ' The CAD stays disabled for as long as the dialog is open.
            Assert.False(s.Cad.Enable)

            frm.Text1.Text = "日本語"
            frm.MakrSize.Text = "15"
            frm.Option2_1.Checked = True
            ' Cancel re-enables the CAD and saves. Checking Option2_1 stores Opt2=0, and the
            ' untouched Bal2U record and LColor are written back as loaded.
            frm.btn_can.PerformClick()

            Assert.True(s.Cad.Enable)
            Dim ini = File.ReadAllText(s.IniFile)
            Assert.Contains("TextU=日本語", ini)
            Assert.Contains("SIZE=15", ini)
            Assert.Contains("Opt2=0", ini)
            Assert.Contains("Bal2U=1,8,2,3,0,65,1,0,,,", ini)
            Assert.Contains("LColor=3", ini)
        End Using
    End Sub
End Class

Public Class DatumTargetPlacementTests
    ''' <summary>
    ''' Both tiers are numbered. Bal2T counts from 8 by 2, padded to width 3 with the prefix "No.".
    ''' Bal2U is a letter sequence from A1B by 1, wrapped in &lt; and &gt;.
    ''' </summary>
    Const Settings As String = "[2BAL]" & vbCrLf & "Opt1=1" & vbCrLf & "Opt2=1" & vbCrLf & "SIZE=10" & vbCrLf &
        "Bal2T=1,8,2,3,0,A,1,1,No.," & vbCrLf & "Bal2U=0,1,1,0,0,A1B,1,1,<,>" & vbCrLf & "LColor=3" & vbCrLf & "TColor=5" & vbCrLf
    ''' <summary>
    ''' Two targets: leader start (20,0) with centre (0,0), then leader start (30,40) with centre
    ''' (30,10).
    ''' </summary>
    Const TwoTargets As String = "20 0" & vbLf & "0 0" & vbLf & "30 40" & vbLf & "30 10" & vbLf & "2" & vbLf

    <Fact>
    Public Sub OkPlacesOneTargetPerPairOfPicks()
        Using s As New Session(Settings, TwoTargets)
            ' Scale 2 gives a radius of 10 / 2 / 2 = 2.5, and the two texts sit half a radius,
            ' 1.25, above and below the centre. The default colour and pen are preset so the test
            ' can check that placement puts them back.
            s.Cad.ActiveDocument.SetEnvPscale(2)
            s.Cad.ActiveDocument.DB.DefColorEx = 7
            s.Cad.ActiveDocument.DB.DefPen = 4
            Dim frm = s.Start(New DatumTarget.fmMain)
            frm.btn_ok.PerformClick()

            ' Each target draws a leader, the upper text, the lower text, a line across the circle
            ' and the circle. The second leader runs straight down from (30,40) to the circle top
            ' at (30,12.5), and the tiers advance to No.010 and <A1C>.
            Assert.Equal({
                "LLIN (20,0) (2.5,0) color=3", "TEXT (0,1.25) ""No.008"" color=5", "TEXT (0,-1.25) ""<A1B>"" color=5",
                "LINE (2.5,0) (-2.5,0) color=3", "CIRCLE (0,0) r=2.5 color=3",
                "LLIN (30,40) (30,12.5) color=3", "TEXT (30,11.25) ""No.010"" color=5", "TEXT (30,8.75) ""<A1C>"" color=5",
                "LINE (32.5,10) (27.5,10) color=3", "CIRCLE (30,10) r=2.5 color=3"}, s.Lines())
            Assert.True(frm.Visible)
            Assert.False(s.Cad.Enable)
            ' DefColorEx and DefPen return to the values set before OK, and no message appears.
            Assert.Equal(7, s.Cad.ActiveDocument.DB.DefColorEx)
            Assert.Equal(4, s.Cad.ActiveDocument.DB.DefPen)
            Assert.Empty(s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub NumberedTiersNeedNoTextStart()
        ' Empty letter starts do not stop numbering on either tier. At scale 1 with the default
        ' size the texts sit 2.5 from the centre. The lower tier has width 0 and no affix flag, so
        ' its text is just 1.
        Using s As New Session("[2BAL]" & vbCrLf & "Bal2T=1,8,2,3,0,,1,1,No.," & vbCrLf & "Bal2U=1,1,1,0,0,,1,0,," & vbCrLf, "20 0" & vbLf & "0 0" & vbLf)
            s.Start(New DatumTarget.fmMain).btn_ok.PerformClick()

            Assert.Equal({"TEXT (0,2.5) ""No.008"" color=1", "TEXT (0,-2.5) ""1"" color=1"}, s.Lines().Where(Function(l) l.StartsWith("TEXT")))
        End Using
    End Sub

    <Fact>
    Public Sub BlockLeavesOneSymbolPerTargetAndNoFile()
        ' With ChSymb=1 each target's five pieces become one entity. Its first printed line is a
        ' symbol at the leader start, and no DatumEx.SYD file is left in the temp folder.
        Using s As New Session(Settings & "ChSymb=1" & vbCrLf, TwoTargets)
            Dim frm = s.Start(New DatumTarget.fmMain)
            frm.btn_ok.PerformClick()

            Assert.Equal(2, s.Drawing.Count)
            Assert.All(s.Drawing, Sub(ent) Assert.Equal(5, ent.Parts.Count))
            Assert.Equal("SYMB (20,0) color=1", s.Lines()(0).Split(ChrW(10))(0))
            Assert.False(File.Exists(Path.Combine(Path.GetTempPath(), "DatumEx.SYD")))
        End Using
    End Sub

    <Fact>
    Public Sub EmptyFixedTextIsRefused()
        ' Opt1=0 makes the upper tier fixed text, so an empty TextU gets one message, draws
        ' nothing and keeps the dialog open.
        Using s As New Session("[2BAL]" & vbCrLf & "Opt1=0" & vbCrLf & "TextU=" & vbCrLf, TwoTargets)
            Dim frm = s.Start(New DatumTarget.fmMain)
            frm.btn_ok.PerformClick()

            Assert.Equal({"文字列を入力してください"}, s.Messages)
            Assert.Empty(s.Drawing)
            Assert.True(frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub MarkerSizeOutsideTheRangeBringsBackTheLoadedSize()
        ' The range is 1.0E-6 to 100000 inclusive. Unlike BaloonEx, a rejected size brings back
        ' the loaded 12 even after 20 was accepted, and 100000 itself is accepted.
        Using s As New Session("[2BAL]" & vbCrLf & "SIZE=12" & vbCrLf)
            Dim frm = s.Start(New DatumTarget.fmMain)
            s.Enter(frm.MakrSize, "abc")
            Assert.Equal("12", frm.MakrSize.Text)
            s.Enter(frm.MakrSize, "20")
            s.Enter(frm.MakrSize, "100001")
            Assert.Equal("12", frm.MakrSize.Text)
            s.Enter(frm.MakrSize, "0.0000001")
            Assert.Equal("12", frm.MakrSize.Text)
            s.Enter(frm.MakrSize, "100000")
            Assert.Equal("100000", frm.MakrSize.Text)
            Assert.Equal({"数値を入力して下さい", "入力範囲は　1.0E-6≦ サイズ ≦100000　です", "入力範囲は　1.0E-6≦ サイズ ≦100000　です"}, s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub LongTextsAreCutTo254Characters()
        ' Both tiers use fixed text, so both boxes are enabled. Entries of 300 and 255 characters
        ' are each cut to 254, with one message each.
        Using s As New Session("[2BAL]" & vbCrLf & "Opt1=0" & vbCrLf & "Opt2=0" & vbCrLf)
            Dim frm = s.Start(New DatumTarget.fmMain)
            s.Enter(frm.Text1, New String("あ"c, 300))
            s.Enter(frm.Text2, New String("b"c, 255))
            Assert.Equal(New String("あ"c, 254), frm.Text1.Text)
            Assert.Equal(New String("b"c, 254), frm.Text2.Text)
            Assert.Equal(2, s.Messages.Count)
            Assert.StartsWith("入力文字列の最大長は254文字までです。", s.Messages(0))
        End Using
    End Sub

    <Fact>
    Public Sub OptionButtonsEnableTheTextOrTheSetup()
        Using s As New Session()
            Dim frm = s.Start(New DatumTarget.fmMain)
            ' Option1_1 enables Text1 and disables cmdSetUp1, and Option2_0 does the opposite for
            ' the lower tier. Switching each pair flips both states.
            frm.Option1_1.Checked = True
            frm.Option2_0.Checked = True
            Assert.True(frm.Text1.Enabled)
            Assert.False(frm.cmdSetUp1.Enabled)
            Assert.False(frm.Text2.Enabled)
            Assert.True(frm.cmdSetUp2.Enabled)
            frm.Option1_0.Checked = True
            frm.Option2_1.Checked = True
            Assert.False(frm.Text1.Enabled)
            Assert.True(frm.cmdSetUp1.Enabled)
            Assert.True(frm.Text2.Enabled)
            Assert.False(frm.cmdSetUp2.Enabled)
        End Using
    End Sub
End Class
