Imports DatumTarget

''' <summary>
''' fmSetup as both programs open it from their setup buttons.
''' </summary>
Public Class SetupTests
    ''' <summary>
    ''' A letter-type record (first field 0, which checks optType1) starting at A with step 1, with
    ''' the affix flag set, the header "No." and an empty footer.
    ''' </summary>
    Const Record As String = "0,8,2,3,0,A,1,1,No.,"

    <Fact>
    Public Sub OkWithoutChangesKeepsTheRecordAndCancelRestoresIt()
        ' Both tiers load the same record, so the ini can show each one written back unchanged.
        Using s As New Session("[2BAL]" & vbCrLf & "Bal2T=" & Record & vbCrLf & "Bal2U=" & Record & vbCrLf)
            Dim frm = s.Start(New DatumTarget.fmMain)
            ' The upper tier's setup opens on the letter type with start A. OK without edits
            ' leaves Bal2T as loaded.
            s.OnDialog(Sub(f)
                           Dim setup = CType(f, fmSetup)
                           Assert.True(setup.optType1.Checked)
                           Assert.Equal("A", setup.txtsFNum.Text)
                           setup.btn_ok.PerformClick()
                       End Sub)
            frm.cmdSetUp1.PerformClick()
            ' The lower tier's setup is edited and then cancelled, so Bal2U keeps its loaded
            ' values. The main dialog stays open through both setups.
            s.OnDialog(Sub(f)
                           Dim setup = CType(f, fmSetup)
                           setup.optType0.Checked = True
                           setup.txtnANum.Text = "9"
                           setup.btn_can.PerformClick()
                       End Sub)
            frm.cmdSetUp2.PerformClick()
            Assert.True(frm.Visible)
            ' Cancel on the main dialog saves both records, and each matches the original exactly.
            frm.btn_can.PerformClick()

            Dim ini = File.ReadAllText(s.IniFile)
            Assert.Contains("Bal2T=" & Record & vbCrLf, ini)
            Assert.Contains("Bal2U=" & Record & vbCrLf, ini)
        End Using
    End Sub

    <Fact>
    Public Sub ChangedNumbersAreUsedByTheNextPlacement()
        ' The upper tier is fixed text A, and the lower tier is a sequence built from the default
        ' record.
        Using s As New Session("[2BAL]" & vbCrLf & "Opt1=0" & vbCrLf & "TextU=A" & vbCrLf, "20 0" & vbLf & "0 0" & vbLf & "30 0" & vbLf & "10 0" & vbLf)
            Dim frm = s.Start(New DatumTarget.fmMain)
            ' Number type starting at 7 with step 5, padded to 3 digits, in full-width digits
            ' (chAtxt), with the header #. The first text is #００７ and the second is 7 + 5 = 12,
            ' shown as #０１２.
            s.OnDialog(Sub(f)
                           Dim setup = CType(f, fmSetup)
                           setup.txtnFNum.Text = "7"
                           setup.txtnANum.Text = "5"
                           setup.txtZnum.Text = "3"
                           setup.chAtxt.Checked = True
                           setup.chAddstr.Checked = True
                           setup.txtHed.Text = "#"
                           setup.btn_ok.PerformClick()
                       End Sub)
            frm.cmdSetUp2.PerformClick()
            frm.btn_ok.PerformClick()

            ' Lower-tier texts are picked out by their y of -2.5, half the default radius of 5
            ' below the centre.
            Assert.Equal({"TEXT (0,-2.5) ""#００７"" color=1", "TEXT (10,-2.5) ""#０１２"" color=1"}, s.Lines().Where(Function(l) l.StartsWith("TEXT (") AndAlso l.Contains("-2.5")))
            frm.btn_can.PerformClick()
            ' The saved record carries the new first number, step, width, full-width flag, affix
            ' flag and header, with an empty footer.
            Assert.Contains("Bal2U=1,7,5,3,1,65,1,1,#," & vbCrLf, File.ReadAllText(s.IniFile))
        End Using
    End Sub

    <Fact>
    Public Sub ChangedLettersAreUsedByTheNextPlacement()
        Using s As New Session("[Baloon]" & vbCrLf & "MODE=1" & vbCrLf, "20 0" & vbLf & "0 0" & vbLf & "30 0" & vbLf & "10 0" & vbLf)
            Dim frm = s.Start(New BaloonEx.fmMain)
            ' Letter type starting at K with step 3 and brackets as affixes, so K is followed by K
            ' + 3 = N.
            s.OnDialog(Sub(f)
                           Dim setup = CType(f, fmSetup)
                           setup.optType1.Checked = True
                           setup.txtsFNum.Text = "K"
                           setup.txtsANum.Text = "3"
                           setup.chAddstr.Checked = True
                           setup.txtHed.Text = "["
                           setup.txtFot.Text = "]"
                           setup.btn_ok.PerformClick()
                       End Sub)
            frm.cmdSetUp.PerformClick()
            frm.btn_ok.PerformClick()

            Assert.Equal({"TEXT (0,0) ""[K]"" color=1", "TEXT (10,0) ""[N]"" color=1"}, s.Lines().Where(Function(l) l.StartsWith("TEXT")))
        End Using
    End Sub

    <Fact>
    Public Sub EachFieldIsCheckedOnLeavingIt()
        ' The loaded record: numbers from 8 by 2 with width 3, letters from AB by 4, affixes < and
        ' >.
        Using s As New Session("[Baloon]" & vbCrLf & "MODE=1" & vbCrLf & "Array=1,8,2,3,0,AB,4,1,<,>" & vbCrLf)
            Dim frm = s.Start(New BaloonEx.fmMain)
            Dim setup As fmSetup = Nothing
            ' Each s.Enter leaves the field, which triggers its check. "x" and 100000 are rejected
            ' and bring back 8 and 2, since the step range is 1 to 99999. Width 0 is accepted, and
            ' a blank letter start reverts without a message. Letter step 101 exceeds 100 and
            ' brings back 4. A nine-letter start is refused with the 8-character message, and the
            ' header and footer are each cut to 8 characters with a message.
            s.OnDialog(Sub(f)
                           setup = CType(f, fmSetup)
                           s.Enter(setup.txtnFNum, "x")
                           s.Enter(setup.txtnANum, "100000")
                           s.Enter(setup.txtZnum, "0")
                           setup.optType1.Checked = True
                           s.Enter(setup.txtsFNum, " ")
                           s.Enter(setup.txtsANum, "101")
                           s.Enter(setup.txtsFNum, "ABCDEFGHI")
                           s.Enter(setup.txtHed, "123456789")
                           s.Enter(setup.txtFot, "abcdefghij")
                           setup.btn_ok.PerformClick()
                       End Sub)
            frm.cmdSetUp.PerformClick()

            Assert.Equal({"数値を入力してください。", "数値の入力は 1 から 99999までです。", "数値の入力は 1 から 100までです。", "8文字以内で入力してください",
                          "最大入力文字数は半角8文字までです。" & vbLf & "文字を切り詰めます。", "最大入力文字数は半角8文字までです。" & vbLf & "文字を切り詰めます。"}, s.Messages)
            Assert.Equal("8", setup.txtnFNum.Text)
            Assert.Equal("2", setup.txtnANum.Text)
            Assert.Equal("0", setup.txtZnum.Text)
            Assert.Equal("AB", setup.txtsFNum.Text)
            Assert.Equal("4", setup.txtsANum.Text)
            ' Cancel on the main dialog saves what setup's OK kept: letter type, width 0 and the
            ' cut affixes, with every rejected field at its loaded value.
            frm.btn_can.PerformClick()
            Assert.Contains("Array=0,8,2,0,0,AB,4,1,12345678,abcdefgh" & vbCrLf, File.ReadAllText(s.IniFile))
        End Using
    End Sub

    <Fact>
    Public Sub TypeButtonsAndAffixBoxEnableTheirFields()
        Using s As New Session()
            Dim frm = s.Start(New DatumTarget.fmMain)
            ' With the default record the number fields are enabled and the letter and affix
            ' fields are disabled. Checking optType1 unchecks optType0 and swaps the two groups,
            ' and checking chAddstr enables the header and footer.
            s.OnDialog(Sub(f)
                           Dim setup = CType(f, fmSetup)
                           Assert.True(setup.txtnFNum.Enabled AndAlso setup.txtZnum.Enabled AndAlso setup.chAtxt.Enabled)
                           Assert.False(setup.txtsFNum.Enabled OrElse setup.txtsANum.Enabled OrElse setup.txtHed.Enabled OrElse setup.txtFot.Enabled)
                           setup.optType1.Checked = True
                           Assert.False(setup.optType0.Checked)
                           Assert.False(setup.txtnFNum.Enabled OrElse setup.txtnANum.Enabled OrElse setup.txtZnum.Enabled OrElse setup.chAtxt.Enabled)
                           Assert.True(setup.txtsFNum.Enabled AndAlso setup.txtsANum.Enabled)
                           setup.chAddstr.Checked = True
                           Assert.True(setup.txtHed.Enabled AndAlso setup.txtFot.Enabled)
                           setup.btn_can.PerformClick()
                       End Sub)
            frm.cmdSetUp1.PerformClick()
        End Using
    End Sub
End Class
