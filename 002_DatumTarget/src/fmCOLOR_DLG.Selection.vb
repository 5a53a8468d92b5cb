Partial Public Class fmCOLOR_DLG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the hover readout from the panel's own BackColor, so it reports whatever colour Load
    ''' assigned to that swatch. For example, pNo 18 with BackColor (255, 128, 0) gives the fixed
    ''' prefix, then "18 :", then "(255,128,0)". Each channel is a Byte, so the three numbers run
    ''' from 0 to 255, and alpha is not shown.
    ''' </summary>
    Public Function OUT_TX_COLOR(ByVal pNo As Integer, ByVal pp As Panel) As String

        ' CStr of an Integer adds no padding, so 7 gives "7" and 152 gives "152". The readout
        ' width therefore changes with the number of digits.
        OUT_TX_COLOR = "インデックス: " & CStr(pNo) & " :"
        ' Channels are joined with commas and no spaces, for example "(0,64,255)". There is no
        ' space between the closing colon of the prefix and the opening bracket.
        Dim stn As String = "(" & pp.BackColor.R.ToString & "," & pp.BackColor.G.ToString & "," & pp.BackColor.B.ToString & ")"

        ' The index part is built before the channel part, so the number always leads. For pNo 7
        ' on a black swatch the result ends in "7 :(0,0,0)", and for pNo 152 on white it ends in
        ' "152 :(255,255,255)".
        OUT_TX_COLOR = OUT_TX_COLOR & stn
    End Function

    ''' <summary>
    ''' Makes a swatch the current pick: its number goes into TX1, its value into pCOLOR_NO and its
    ''' colour into the N_COLOR preview. It does not touch pOK_FLG and does not close the form, so a
    ''' click only previews, and Button1 still has to confirm it. It always returns True, so the
    ''' result carries no information.
    ''' </summary>
    Public Function SET_COLOR(ByVal pNo As Integer) As Boolean

        ' Assigning an Integer to Text relies on implicit conversion, so 18 becomes "18". This is
        ' the same text Button1 later reads back with CInt.
        TX1.Text = pNo

        ' pCOLOR_NO is assigned before GET_COLOR is called, the same order used at the end of
        ' Load. GET_COLOR is given no number, so keep these two steps in this order.
        pCOLOR_NO = pNo
        ' The preview is taken from GET_COLOR rather than copied from the clicked panel's
        ' BackColor. It therefore shows whatever GET_COLOR yields after the pCOLOR_NO assignment
        ' just above, not the panel object itself.
        N_COLOR.BackColor = GET_COLOR()

        ' The handlers in this file invoke SET_COLOR with Call and discard the result, so nothing
        ' here branches on this True.
        SET_COLOR = True
    End Function

    ''' <summary>
    ''' All swatches are filled before the current number is shown, so the hover readout has a
    ''' colour to report from the first mouse move.
    ''' </summary>
    Private Sub fmCOLOR_DLG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reset on every load, so closing by Button2, the title bar or any other way than Button1
        ' leaves it False.
        pOK_FLG = False

        ' Swatch Cn is filled from GET_COLOR2(n). The panel suffix, this index and the number
        ' written into that swatch's Click and MouseMove handlers must all agree. Otherwise the
        ' readout and the returned number describe a different colour from the one shown.
        C1.BackColor = GET_COLOR2(1)
        ' Each swatch gets its own line with a literal index and there is no loop, so adding or
        ' removing a swatch means editing this list by hand. It also means editing the Button1
        ' range check and the swatch's handler pair.
        C2.BackColor = GET_COLOR2(2)
        C3.BackColor = GET_COLOR2(3)
        C4.BackColor = GET_COLOR2(4)
        C5.BackColor = GET_COLOR2(5)
        C6.BackColor = GET_COLOR2(6)
        C7.BackColor = GET_COLOR2(7)
        C8.BackColor = GET_COLOR2(8)
        C9.BackColor = GET_COLOR2(9)
        C10.BackColor = GET_COLOR2(10)
        C11.BackColor = GET_COLOR2(11)
        C12.BackColor = GET_COLOR2(12)
        C13.BackColor = GET_COLOR2(13)
        C14.BackColor = GET_COLOR2(14)
        C15.BackColor = GET_COLOR2(15)
        C16.BackColor = GET_COLOR2(16)
        C17.BackColor = GET_COLOR2(17)
        ' C18 is filled here like every other swatch. Its MouseMove handler later reads this same
        ' BackColor back through OUT_TX_COLOR, so whatever GET_COLOR2(18) returns is what the
        ' readout reports for index 18.
        C18.BackColor = GET_COLOR2(18)
        C19.BackColor = GET_COLOR2(19)
        C20.BackColor = GET_COLOR2(20)
        C21.BackColor = GET_COLOR2(21)
        C22.BackColor = GET_COLOR2(22)
        C23.BackColor = GET_COLOR2(23)
        C24.BackColor = GET_COLOR2(24)
        C25.BackColor = GET_COLOR2(25)
        C26.BackColor = GET_COLOR2(26)
        C27.BackColor = GET_COLOR2(27)
        C28.BackColor = GET_COLOR2(28)
        C29.BackColor = GET_COLOR2(29)
        C30.BackColor = GET_COLOR2(30)
        C31.BackColor = GET_COLOR2(31)
        C32.BackColor = GET_COLOR2(32)
        C33.BackColor = GET_COLOR2(33)
        C34.BackColor = GET_COLOR2(34)
        C35.BackColor = GET_COLOR2(35)
        C36.BackColor = GET_COLOR2(36)
        C37.BackColor = GET_COLOR2(37)
        C38.BackColor = GET_COLOR2(38)
        C39.BackColor = GET_COLOR2(39)
        C40.BackColor = GET_COLOR2(40)
        C41.BackColor = GET_COLOR2(41)
        C42.BackColor = GET_COLOR2(42)
        C43.BackColor = GET_COLOR2(43)
        C44.BackColor = GET_COLOR2(44)
        C45.BackColor = GET_COLOR2(45)
        C46.BackColor = GET_COLOR2(46)
        C47.BackColor = GET_COLOR2(47)
        C48.BackColor = GET_COLOR2(48)
        C49.BackColor = GET_COLOR2(49)
        C50.BackColor = GET_COLOR2(50)
        C51.BackColor = GET_COLOR2(51)
        C52.BackColor = GET_COLOR2(52)
        C53.BackColor = GET_COLOR2(53)
        C54.BackColor = GET_COLOR2(54)
        C55.BackColor = GET_COLOR2(55)
        C56.BackColor = GET_COLOR2(56)
        C57.BackColor = GET_COLOR2(57)
        C58.BackColor = GET_COLOR2(58)
        C59.BackColor = GET_COLOR2(59)
        C60.BackColor = GET_COLOR2(60)
        C61.BackColor = GET_COLOR2(61)
        C62.BackColor = GET_COLOR2(62)
        C63.BackColor = GET_COLOR2(63)
        C64.BackColor = GET_COLOR2(64)
        C65.BackColor = GET_COLOR2(65)
        C66.BackColor = GET_COLOR2(66)
        C67.BackColor = GET_COLOR2(67)
        C68.BackColor = GET_COLOR2(68)
        C69.BackColor = GET_COLOR2(69)
        C70.BackColor = GET_COLOR2(70)
        C71.BackColor = GET_COLOR2(71)
        C72.BackColor = GET_COLOR2(72)
        C73.BackColor = GET_COLOR2(73)
        C74.BackColor = GET_COLOR2(74)
        C75.BackColor = GET_COLOR2(75)
        C76.BackColor = GET_COLOR2(76)
        C77.BackColor = GET_COLOR2(77)
        C78.BackColor = GET_COLOR2(78)
        C79.BackColor = GET_COLOR2(79)
        C80.BackColor = GET_COLOR2(80)
        C81.BackColor = GET_COLOR2(81)
        C82.BackColor = GET_COLOR2(82)
        C83.BackColor = GET_COLOR2(83)
        C84.BackColor = GET_COLOR2(84)
        C85.BackColor = GET_COLOR2(85)
        C86.BackColor = GET_COLOR2(86)
        C87.BackColor = GET_COLOR2(87)
        C88.BackColor = GET_COLOR2(88)
        C89.BackColor = GET_COLOR2(89)
        C90.BackColor = GET_COLOR2(90)
        C91.BackColor = GET_COLOR2(91)
        C92.BackColor = GET_COLOR2(92)
        C93.BackColor = GET_COLOR2(93)
        C94.BackColor = GET_COLOR2(94)
        C95.BackColor = GET_COLOR2(95)
        C96.BackColor = GET_COLOR2(96)
        C97.BackColor = GET_COLOR2(97)
        C98.BackColor = GET_COLOR2(98)
        C99.BackColor = GET_COLOR2(99)
        ' From C100 onward the suffixes have three digits. The matching handlers pass three-digit
        ' literals, such as 100 to SET_COLOR, so the readout prefix grows from "1 :" to "100 :".
        C100.BackColor = GET_COLOR2(100)
        C101.BackColor = GET_COLOR2(101)
        C102.BackColor = GET_COLOR2(102)
        C103.BackColor = GET_COLOR2(103)
        C104.BackColor = GET_COLOR2(104)
        C105.BackColor = GET_COLOR2(105)
        C106.BackColor = GET_COLOR2(106)
        C107.BackColor = GET_COLOR2(107)
        C108.BackColor = GET_COLOR2(108)
        C109.BackColor = GET_COLOR2(109)
        C110.BackColor = GET_COLOR2(110)
        C111.BackColor = GET_COLOR2(111)
        C112.BackColor = GET_COLOR2(112)
        C113.BackColor = GET_COLOR2(113)
        C114.BackColor = GET_COLOR2(114)
        C115.BackColor = GET_COLOR2(115)
        C116.BackColor = GET_COLOR2(116)
        C117.BackColor = GET_COLOR2(117)
        C118.BackColor = GET_COLOR2(118)
        C119.BackColor = GET_COLOR2(119)
        C120.BackColor = GET_COLOR2(120)
        C121.BackColor = GET_COLOR2(121)
        C122.BackColor = GET_COLOR2(122)
        C123.BackColor = GET_COLOR2(123)
        C124.BackColor = GET_COLOR2(124)
        C125.BackColor = GET_COLOR2(125)
        C126.BackColor = GET_COLOR2(126)
        C127.BackColor = GET_COLOR2(127)
        C128.BackColor = GET_COLOR2(128)
        C129.BackColor = GET_COLOR2(129)
        C130.BackColor = GET_COLOR2(130)
        C131.BackColor = GET_COLOR2(131)
        C132.BackColor = GET_COLOR2(132)
        C133.BackColor = GET_COLOR2(133)
        C134.BackColor = GET_COLOR2(134)
        C135.BackColor = GET_COLOR2(135)
        C136.BackColor = GET_COLOR2(136)
        C137.BackColor = GET_COLOR2(137)
        C138.BackColor = GET_COLOR2(138)
        C139.BackColor = GET_COLOR2(139)
        C140.BackColor = GET_COLOR2(140)
        C141.BackColor = GET_COLOR2(141)
        C142.BackColor = GET_COLOR2(142)
        C143.BackColor = GET_COLOR2(143)
        C144.BackColor = GET_COLOR2(144)
        C145.BackColor = GET_COLOR2(145)
        C146.BackColor = GET_COLOR2(146)
        C147.BackColor = GET_COLOR2(147)
        C148.BackColor = GET_COLOR2(148)
        C149.BackColor = GET_COLOR2(149)
        C150.BackColor = GET_COLOR2(150)
        C151.BackColor = GET_COLOR2(151)
        C152.BackColor = GET_COLOR2(152)
        C153.BackColor = GET_COLOR2(153)
        C154.BackColor = GET_COLOR2(154)
        C155.BackColor = GET_COLOR2(155)
        C156.BackColor = GET_COLOR2(156)
        C157.BackColor = GET_COLOR2(157)
        C158.BackColor = GET_COLOR2(158)
        C159.BackColor = GET_COLOR2(159)
        C160.BackColor = GET_COLOR2(160)
        C161.BackColor = GET_COLOR2(161)
        C162.BackColor = GET_COLOR2(162)
        C163.BackColor = GET_COLOR2(163)
        C164.BackColor = GET_COLOR2(164)
        C165.BackColor = GET_COLOR2(165)
        C166.BackColor = GET_COLOR2(166)
        C167.BackColor = GET_COLOR2(167)
        C168.BackColor = GET_COLOR2(168)
        C169.BackColor = GET_COLOR2(169)
        C170.BackColor = GET_COLOR2(170)
        C171.BackColor = GET_COLOR2(171)
        C172.BackColor = GET_COLOR2(172)
        C173.BackColor = GET_COLOR2(173)
        C174.BackColor = GET_COLOR2(174)
        C175.BackColor = GET_COLOR2(175)
        C176.BackColor = GET_COLOR2(176)
        C177.BackColor = GET_COLOR2(177)
        C178.BackColor = GET_COLOR2(178)
        C179.BackColor = GET_COLOR2(179)
        C180.BackColor = GET_COLOR2(180)
        C181.BackColor = GET_COLOR2(181)
        C182.BackColor = GET_COLOR2(182)
        C183.BackColor = GET_COLOR2(183)
        C184.BackColor = GET_COLOR2(184)
        C185.BackColor = GET_COLOR2(185)
        C186.BackColor = GET_COLOR2(186)
        C187.BackColor = GET_COLOR2(187)
        C188.BackColor = GET_COLOR2(188)
        C189.BackColor = GET_COLOR2(189)
        C190.BackColor = GET_COLOR2(190)
        C191.BackColor = GET_COLOR2(191)
        C192.BackColor = GET_COLOR2(192)
        C193.BackColor = GET_COLOR2(193)
        C194.BackColor = GET_COLOR2(194)
        C195.BackColor = GET_COLOR2(195)
        C196.BackColor = GET_COLOR2(196)
        C197.BackColor = GET_COLOR2(197)
        C198.BackColor = GET_COLOR2(198)
        C199.BackColor = GET_COLOR2(199)
        C200.BackColor = GET_COLOR2(200)
        C201.BackColor = GET_COLOR2(201)
        C202.BackColor = GET_COLOR2(202)
        C203.BackColor = GET_COLOR2(203)
        C204.BackColor = GET_COLOR2(204)
        C205.BackColor = GET_COLOR2(205)
        C206.BackColor = GET_COLOR2(206)
        C207.BackColor = GET_COLOR2(207)
        C208.BackColor = GET_COLOR2(208)
        C209.BackColor = GET_COLOR2(209)
        C210.BackColor = GET_COLOR2(210)
        C211.BackColor = GET_COLOR2(211)
        C212.BackColor = GET_COLOR2(212)
        C213.BackColor = GET_COLOR2(213)
        C214.BackColor = GET_COLOR2(214)
        C215.BackColor = GET_COLOR2(215)
        C216.BackColor = GET_COLOR2(216)
        C217.BackColor = GET_COLOR2(217)
        C218.BackColor = GET_COLOR2(218)
        C219.BackColor = GET_COLOR2(219)
        C220.BackColor = GET_COLOR2(220)
        C221.BackColor = GET_COLOR2(221)
        C222.BackColor = GET_COLOR2(222)
        C223.BackColor = GET_COLOR2(223)
        C224.BackColor = GET_COLOR2(224)
        C225.BackColor = GET_COLOR2(225)
        C226.BackColor = GET_COLOR2(226)
        C227.BackColor = GET_COLOR2(227)
        C228.BackColor = GET_COLOR2(228)
        C229.BackColor = GET_COLOR2(229)
        C230.BackColor = GET_COLOR2(230)
        C231.BackColor = GET_COLOR2(231)
        C232.BackColor = GET_COLOR2(232)
        C233.BackColor = GET_COLOR2(233)
        C234.BackColor = GET_COLOR2(234)
        C235.BackColor = GET_COLOR2(235)
        C236.BackColor = GET_COLOR2(236)
        C237.BackColor = GET_COLOR2(237)
        C238.BackColor = GET_COLOR2(238)
        C239.BackColor = GET_COLOR2(239)
        C240.BackColor = GET_COLOR2(240)
        C241.BackColor = GET_COLOR2(241)
        C242.BackColor = GET_COLOR2(242)
        C243.BackColor = GET_COLOR2(243)
        C244.BackColor = GET_COLOR2(244)
        C245.BackColor = GET_COLOR2(245)
        C246.BackColor = GET_COLOR2(246)
        C247.BackColor = GET_COLOR2(247)
        C248.BackColor = GET_COLOR2(248)
        C249.BackColor = GET_COLOR2(249)
        C250.BackColor = GET_COLOR2(250)
        C251.BackColor = GET_COLOR2(251)
        C252.BackColor = GET_COLOR2(252)
        C253.BackColor = GET_COLOR2(253)
        C254.BackColor = GET_COLOR2(254)
        C255.BackColor = GET_COLOR2(255)
        C256.BackColor = GET_COLOR2(256)
        C257.BackColor = GET_COLOR2(257)
        C258.BackColor = GET_COLOR2(258)
        C259.BackColor = GET_COLOR2(259)
        C260.BackColor = GET_COLOR2(260)
        C261.BackColor = GET_COLOR2(261)
        C262.BackColor = GET_COLOR2(262)
        ' C263 is the last swatch filled, and 263 is also the highest number Button1 accepts. If
        ' the two are changed separately, a number can be confirmed that has no swatch, or a
        ' swatch can be clicked whose number Button1 then rejects.
        C263.BackColor = GET_COLOR2(263)

        ' Shows the number the dialog opened with. It is not range-checked here, so a value
        ' outside 1 to 263 appears as it is and is rejected only when Button1 is pressed.
        TX1.Text = pCOLOR_NO

        ' Fills the preview in the same way SET_COLOR does after a click, so opening the form and
        ' clicking a swatch leave TX1 and N_COLOR in matching states.
        N_COLOR.BackColor = GET_COLOR()
    End Sub

    ''' <summary>
    ''' Cancelling writes nothing. Text typed into TX1 is never parsed, and the preview and readout
    ''' are simply discarded with the form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' pOK_FLG is left as Load set it, False. pCOLOR_NO may already hold the last clicked
        ' swatch, because SET_COLOR writes it on every click, so read pOK_FLG before using
        ' pCOLOR_NO.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Confirms whatever number TX1 holds, whether it was typed or set by a swatch click. A clicked
    ''' number passes through the same parse and range check as a typed one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Declared outside the Try so the range check after End Try can read it. The Catch path
        ' exits before that check, so the check only ever sees a successfully converted value.
        Dim no As Integer

        ' Only the conversion is inside the Try. An exception from the assignments or Close
        ' further down is not caught here and is not reported as a bad number.
        Try

            ' CInt on text rounds a fraction instead of rejecting it, so "12.6" becomes 13 and
            ' "2.5" becomes 2 under banker's rounding. Empty or non-numeric text throws, and so
            ' does a value beyond the Integer range, so all of these end up in the Catch below.
            no = CInt(TX1.Text)

        Catch ex As Exception
            ' MsgBox is modal, so the dialog waits until the message is dismissed. Afterwards TX1
            ' still holds the rejected text, for example "abc", ready for editing.
            MsgBox("入力した数値が正しくありません。", MsgBoxStyle.Critical, G_PROG_TITLE)
            ' Returns with the dialog still open and pOK_FLG unchanged, so the user can correct
            ' the entry.
            Exit Sub
        End Try

        ' Accepts 1 to 263 inclusive, matching the swatches C1 to C263 filled in Load. A number
        ' outside that range falls through with no message: pCOLOR_NO and pOK_FLG keep their
        ' values and the dialog stays open. And evaluates both sides, which does no harm here
        ' because both sides are plain comparisons.
        If no > 0 And no < 264 Then
            ' pOK_FLG is set to True only here, so this is the one path that reports a confirmed
            ' choice. Both values are written before Close, so they are in place by the time the
            ' form closes.
            pCOLOR_NO = no
            ' Typing "42" and pressing Button1 leaves pCOLOR_NO 42 and this flag True. Typing "0"
            ' or "264" reaches neither assignment, so whatever a click or Load stored earlier
            ' remains.
            pOK_FLG = True
            ' Closing comes last, after both fields are stored. Code that reads pOK_FLG once the
            ' form has closed therefore sees True together with the matching number.
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Each swatch has its own Click and MouseMove pair with its number written in. They are bound
    ''' through Handles, so renaming a panel means updating its Handles clauses too.
    ''' </summary>
    Private Sub C18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C18.Click

        ' The index is a literal here, not read from sender, so this handler serves C18 only.
        ' Copying it for another panel means changing the number, the Handles clause and the
        ' method name together.
        Call SET_COLOR(18)

    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer moves over the swatch, and each time it
    ''' rebuilds the same text. Nothing clears the readout when the pointer leaves, so it keeps
    ''' showing the last swatch hovered.
    ''' </summary>
    Private Sub C18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C18.MouseMove

        ' The number and the panel must match. OUT_TX_COLOR takes the index from the first
        ' argument and the colour from the second, so passing 17 with C18 would print 17 beside
        ' C18's colour.
        SELECT_TX.Text = OUT_TX_COLOR(18, C18)

    End Sub

    ''' <summary>
    ''' After C18 the handler pairs do not follow numeric order: C10 comes before C1, and C100 to
    ''' C109 come before C11. Find a swatch's handlers by name rather than by position.
    ''' </summary>
    Private Sub C10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C10.Click

        ' Clicking C10 puts "10" in TX1 and 10 in pCOLOR_NO. Button1 would then parse "10", pass
        ' the check (10 > 0 and 10 < 264) and confirm 10.
        Call SET_COLOR(10)

    End Sub

    ''' <summary>
    ''' The MouseEventArgs carry the pointer position, but it is not read. The readout depends only
    ''' on which swatch raised the event.
    ''' </summary>
    Private Sub C10_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C10.MouseMove

        ' Hovering changes only SELECT_TX. TX1, pCOLOR_NO and N_COLOR keep the last clicked or
        ' loaded values until a swatch is clicked.
        SELECT_TX.Text = OUT_TX_COLOR(10, C10)

    End Sub

    ''' <summary>
    ''' C1 holds the lowest index Button1 accepts. Clicking it and confirming gives pCOLOR_NO 1, the
    ''' smallest value that passes the no &gt; 0 test.
    ''' </summary>
    Private Sub C1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1.Click

        Call SET_COLOR(1)

    End Sub

    Private Sub C1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1.MouseMove

        ' With a one-digit index the prefix is at its shortest, for example "1 :(255,0,0)" after
        ' the fixed text if C1 was given pure red.
        SELECT_TX.Text = OUT_TX_COLOR(1, C1)

    End Sub

    ''' <summary>
    ''' Clicking C100 then pressing Button1 confirms 100. The text "100" converts exactly, so no
    ''' rounding is involved.
    ''' </summary>
    Private Sub C100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C100.Click

        Call SET_COLOR(100)

    End Sub

    Private Sub C100_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C100.MouseMove

        ' Three-digit indices make the readout two characters longer than C1's, for example "100
        ' :" against "1 :". Any label sized for short text must allow for this.
        SELECT_TX.Text = OUT_TX_COLOR(100, C100)

    End Sub

    Private Sub C101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C101.Click

        ' SET_COLOR leaves SELECT_TX alone, so a click on C101 does not refresh the readout. Only
        ' MouseMove writes it.
        Call SET_COLOR(101)

    End Sub

    Private Sub C101_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C101.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(101, C101)

    End Sub

    Private Sub C102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C102.Click

        ' Clicks do not accumulate. Clicking C102 after C101 overwrites TX1 with "102" and
        ' pCOLOR_NO with 102, and only the last click before Button1 counts.
        Call SET_COLOR(102)

    End Sub

    Private Sub C102_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C102.MouseMove

        ' The readout shows the channels as stored on C102 after Load. If GET_COLOR2(102) gave
        ' (0,128,128), the text ends in "102 :(0,128,128)".
        SELECT_TX.Text = OUT_TX_COLOR(102, C102)

    End Sub

    Private Sub C103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C103.Click

        Call SET_COLOR(103)

    End Sub

    Private Sub C103_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C103.MouseMove

        ' Moving the pointer from C103 onto the form background leaves "103 :" and C103's channels
        ' on screen, because no handler here clears SELECT_TX.
        SELECT_TX.Text = OUT_TX_COLOR(103, C103)

    End Sub

    Private Sub C104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C104.Click

        ' If the user clicks C104 and then edits TX1 to "104.4", Button1 rounds the text to 104
        ' and confirms the same swatch.
        Call SET_COLOR(104)

    End Sub

    Private Sub C104_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C104.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(104, C104)

    End Sub

    Private Sub C105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C105.Click

        ' Clicking C105 then editing TX1 to "105.5" confirms 106, because CInt rounds halves to
        ' the even neighbour. The preview still shows C105 at that point.
        Call SET_COLOR(105)

    End Sub

    Private Sub C105_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C105.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(105, C105)

    End Sub

    Private Sub C106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C106.Click

        ' C106 then Button2 leaves pCOLOR_NO at 106 but pOK_FLG False. A caller that reads only
        ' pCOLOR_NO would take a cancelled pick as chosen.
        Call SET_COLOR(106)

    End Sub

    Private Sub C106_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C106.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(106, C106)

    End Sub

    Private Sub C107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C107.Click

        ' The literal 107 must equal the panel suffix. A mismatch would put one number in TX1
        ' while the user clicked a swatch that Load filled with a different index's colour.
        Call SET_COLOR(107)

    End Sub

    Private Sub C107_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C107.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(107, C107)

    End Sub

    Private Sub C108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C108.Click

        ' Each click also sets the N_COLOR preview through GET_COLOR, so after clicking C108 the
        ' preview and TX1 describe the same index, 108.
        Call SET_COLOR(108)

    End Sub

    Private Sub C108_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C108.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(108, C108)

    End Sub

    Private Sub C109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C109.Click

        ' Clicking C109 then typing "109.5" in TX1 and pressing Button1 confirms 110, the even
        ' neighbour, not 109.
        Call SET_COLOR(109)

    End Sub

    Private Sub C109_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C109.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(109, C109)

    End Sub

    ''' <summary>
    ''' C11 follows C109 in this file because the handlers are grouped by leading digits. The number
    ''' passed is still 11.
    ''' </summary>
    Private Sub C11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C11.Click

        Call SET_COLOR(11)

    End Sub

    Private Sub C11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C11.MouseMove

        ' A two-digit index gives "11 :", one character shorter than the three-digit prefixes
        ' around it.
        SELECT_TX.Text = OUT_TX_COLOR(11, C11)

    End Sub

    Private Sub C110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C110.Click

        ' Like every other swatch, C110's number goes into TX1 as text. Button1 reads that text
        ' back, so the Integer passes through a String round trip before it is confirmed.
        Call SET_COLOR(110)

    End Sub

    Private Sub C110_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C110.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(110, C110)

    End Sub

    Private Sub C111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C111.Click

        ' Clicking C111 twice in a row repeats the same three assignments with the same values.
        ' Nothing changes on the second click apart from refreshing the preview from GET_COLOR.
        Call SET_COLOR(111)

    End Sub

    Private Sub C111_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C111.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(111, C111)

    End Sub

    Private Sub C112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C112.Click

        ' After a click on C112, typing "112.5" in TX1 confirms 112, since 112 is the even
        ' neighbour under CInt's rounding.
        Call SET_COLOR(112)

    End Sub

    Private Sub C112_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C112.MouseMove

        ' The readout uses BackColor as it is when the mouse moves. If C112's colour were changed
        ' after Load, the readout would follow the new colour, not GET_COLOR2(112).
        SELECT_TX.Text = OUT_TX_COLOR(112, C112)

    End Sub

    Private Sub C113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C113.Click

        ' Clicking C113 then editing TX1 to "113.5" confirms 114 after Button1, one past the
        ' clicked swatch.
        Call SET_COLOR(113)

    End Sub

    Private Sub C113_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C113.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(113, C113)

    End Sub

    Private Sub C114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C114.Click

        ' A click on C114 previews only. The dialog closes with 114 confirmed only if Button1 is
        ' pressed while TX1 still reads "114" or a value that converts to 114.
        Call SET_COLOR(114)

    End Sub

    Private Sub C114_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C114.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(114, C114)

    End Sub

    Private Sub C115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C115.Click

        ' Clicking C115 and then clearing TX1 makes Button1 show the error message, because empty
        ' text fails CInt. pCOLOR_NO still holds 115 from the click.
        Call SET_COLOR(115)

    End Sub

    Private Sub C115_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C115.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(115, C115)

    End Sub

    Private Sub C116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C116.Click

        ' TX1 and pCOLOR_NO can disagree after a click: if the user clicks C116 and then types
        ' "abc", pCOLOR_NO stays 116 while TX1 shows text that Button1 rejects.
        Call SET_COLOR(116)

    End Sub

    Private Sub C116_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C116.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(116, C116)

    End Sub

    Private Sub C117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C117.Click

        ' Clicking C117 then pressing Button2 closes without confirmation. pOK_FLG is False, and
        ' only that flag tells the caller the pick was not accepted.
        Call SET_COLOR(117)

    End Sub

    Private Sub C117_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C117.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(117, C117)

    End Sub

    Private Sub C118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C118.Click

        ' 118 lies inside 1 to 263, so Button1 accepts it without a message and closes the form.
        Call SET_COLOR(118)

    End Sub

    Private Sub C118_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C118.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(118, C118)

    End Sub

    Private Sub C119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C119.Click

        ' Since the dialog does not close on click, the user can click C119 and then another
        ' swatch before confirming. Only the final number in TX1 is parsed.
        Call SET_COLOR(119)

    End Sub

    Private Sub C119_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C119.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(119, C119)

    End Sub

    Private Sub C12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C12.Click

        ' Clicking C12 sets pCOLOR_NO to 12 straight away, before any confirmation, because
        ' SET_COLOR writes the field directly rather than waiting for Button1.
        Call SET_COLOR(12)

    End Sub

    Private Sub C12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C12.MouseMove

        ' For C12 with channels (64,64,64) the readout ends in "12 :(64,64,64)", with no spaces
        ' inside the brackets.
        SELECT_TX.Text = OUT_TX_COLOR(12, C12)

    End Sub

    Private Sub C120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C120.Click

        ' Clicking C120 and then typing " 120 " with surrounding spaces still confirms 120,
        ' because CInt ignores leading and trailing blanks in numeric text.
        Call SET_COLOR(120)

    End Sub

    Private Sub C120_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C120.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(120, C120)

    End Sub

    Private Sub C121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C121.Click

        ' Each swatch handler calls SET_COLOR with its own literal, so the number 121 reaches TX1,
        ' pCOLOR_NO and GET_COLOR in that order.
        Call SET_COLOR(121)

    End Sub

    Private Sub C121_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C121.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(121, C121)

    End Sub

    Private Sub C122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C122.Click

        ' Clicking C122 then typing "300" in TX1 makes Button1 do nothing visible: 300 fails no <
        ' 264, no message appears and pCOLOR_NO stays 122.
        Call SET_COLOR(122)

    End Sub

    Private Sub C122_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C122.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(122, C122)

    End Sub

    Private Sub C123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C123.Click

        ' Clicking C123 then typing "-5" fails the no > 0 test. The dialog stays open silently and
        ' pOK_FLG keeps its previous value.
        Call SET_COLOR(123)

    End Sub

    Private Sub C123_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C123.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(123, C123)

    End Sub

    Private Sub C124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C124.Click

        ' Clicking C124 then typing "0" is rejected in the same silent way, since 0 is not greater
        ' than 0.
        Call SET_COLOR(124)

    End Sub

    Private Sub C124_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C124.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(124, C124)

    End Sub

    Private Sub C125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C125.Click

        ' The same SET_COLOR path serves C125, so its click updates the preview exactly as any
        ' other swatch does.
        Call SET_COLOR(125)

    End Sub

    Private Sub C125_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C125.MouseMove

        ' White gives the longest channel text, "(255,255,255)". With index 125 the readout ends
        ' in "125 :(255,255,255)".
        SELECT_TX.Text = OUT_TX_COLOR(125, C125)

    End Sub

    Private Sub C126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C126.Click

        ' Clicking C126 then typing "263" confirms 263, the upper bound; "264" would be ignored.
        Call SET_COLOR(126)

    End Sub

    Private Sub C126_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C126.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(126, C126)

    End Sub

    Private Sub C127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C127.Click

        ' Clicking C127 then typing "1E2" confirms 100, because CInt reads exponent notation as a
        ' number.
        Call SET_COLOR(127)

    End Sub

    Private Sub C127_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C127.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(127, C127)

    End Sub

    Private Sub C128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C128.Click

        ' 128 converts from "128" without rounding, so a click on C128 followed by Button1
        ' confirms exactly 128.
        Call SET_COLOR(128)

    End Sub

    Private Sub C128_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C128.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(128, C128)

    End Sub

    Private Sub C129_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C129.Click

        ' Clicking C129 then typing a value beyond the Integer range, such as "9999999999", makes
        ' CInt throw. Button1 then shows the error message rather than silently ignoring it.
        Call SET_COLOR(129)

    End Sub

    Private Sub C129_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C129.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(129, C129)

    End Sub

    Private Sub C13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C13.Click

        ' A click on C13 replaces whatever number Load put in TX1 from the caller's pCOLOR_NO. The
        ' starting value is lost once any swatch is clicked.
        Call SET_COLOR(13)

    End Sub

    Private Sub C13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C13.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(13, C13)

    End Sub

    Private Sub C130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C130.Click

        ' Clicking C130 after hovering C131 sets 130 while the readout may still show 131, because
        ' clicks do not rewrite SELECT_TX.
        Call SET_COLOR(130)

    End Sub

    Private Sub C130_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C130.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(130, C130)

    End Sub

    Private Sub C131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C131.Click

        ' Clicking C131 then Button1 confirms 131, since "131" converts exactly and passes the
        ' range check.
        Call SET_COLOR(131)

    End Sub

    Private Sub C131_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C131.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(131, C131)

    End Sub

    Private Sub C132_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C132.Click

        Call SET_COLOR(132)

    End Sub

    Private Sub C132_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C132.MouseMove

        ' For C132 with channels (10,20,30) the readout ends in "132 :(10,20,30)". Each channel
        ' prints without leading zeros.
        SELECT_TX.Text = OUT_TX_COLOR(132, C132)

    End Sub

    Private Sub C133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C133.Click

        Call SET_COLOR(133)

    End Sub

    Private Sub C133_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C133.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(133, C133)

    End Sub

    Private Sub C134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C134.Click

        ' Clicking C134 and then Button2 leaves pCOLOR_NO at 134 but pOK_FLG False, so read the
        ' flag before the number.
        Call SET_COLOR(134)

    End Sub

    Private Sub C134_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C134.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(134, C134)

    End Sub

    Private Sub C135_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C135.Click

        Call SET_COLOR(135)

    End Sub

    Private Sub C135_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C135.MouseMove

        ' Hovering C135 and then C136 overwrites the readout each time. Only the most recently
        ' hovered swatch is ever shown.
        SELECT_TX.Text = OUT_TX_COLOR(135, C135)

    End Sub

    Private Sub C136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C136.Click

        Call SET_COLOR(136)

    End Sub

    Private Sub C136_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C136.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(136, C136)

    End Sub

    Private Sub C137_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C137.Click

        ' Clicking C137 then typing "137,0" behaves according to the current culture's number
        ' parsing in CInt. Only text that converts cleanly reaches the range check.
        Call SET_COLOR(137)

    End Sub

    Private Sub C137_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C137.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(137, C137)

    End Sub

    Private Sub C138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C138.Click

        Call SET_COLOR(138)

    End Sub

    Private Sub C138_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C138.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(138, C138)

    End Sub

    Private Sub C139_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C139.Click

        Call SET_COLOR(139)

    End Sub

    Private Sub C139_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C139.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(139, C139)

    End Sub

    Private Sub C14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C14.Click

        ' C14 comes after C139 in this file, following the grouping by leading digits. Its literal
        ' is 14.
        Call SET_COLOR(14)

    End Sub

    Private Sub C14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C14.MouseMove

        ' A two-digit index with black gives "14 :(0,0,0)" after the fixed prefix.
        SELECT_TX.Text = OUT_TX_COLOR(14, C14)

    End Sub

    Private Sub C140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C140.Click

        Call SET_COLOR(140)

    End Sub

    Private Sub C140_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C140.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(140, C140)

    End Sub

    Private Sub C141_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C141.Click

        ' Clicking C141 then pressing Button1 at once confirms 141: TX1 holds "141", which
        ' converts exactly.
        Call SET_COLOR(141)

    End Sub

    Private Sub C141_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C141.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(141, C141)

    End Sub

    Private Sub C142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C142.Click

        Call SET_COLOR(142)

    End Sub

    Private Sub C142_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C142.MouseMove

        ' For C142 with channels (255,0,255) the readout ends in "142 :(255,0,255)".
        SELECT_TX.Text = OUT_TX_COLOR(142, C142)

    End Sub

    Private Sub C143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C143.Click

        Call SET_COLOR(143)

    End Sub

    Private Sub C143_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C143.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(143, C143)

    End Sub

    Private Sub C144_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C144.Click

        Call SET_COLOR(144)

    End Sub

    Private Sub C144_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C144.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(144, C144)

    End Sub

    Private Sub C145_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C145.Click

        ' Clicking C145 and then editing TX1 to "145.49" confirms 145, since the fraction is below
        ' one half.
        Call SET_COLOR(145)

    End Sub

    Private Sub C145_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C145.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(145, C145)

    End Sub

    Private Sub C146_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C146.Click

        Call SET_COLOR(146)

    End Sub

    Private Sub C146_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C146.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(146, C146)

    End Sub

    Private Sub C147_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C147.Click

        ' Clicking C147 then editing TX1 to "147.51" confirms 148, since the fraction is above one
        ' half.
        Call SET_COLOR(147)

    End Sub

    Private Sub C147_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C147.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(147, C147)

    End Sub

    Private Sub C148_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C148.Click

        Call SET_COLOR(148)

    End Sub

    Private Sub C148_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C148.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(148, C148)

    End Sub

    Private Sub C149_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C149.Click

        Call SET_COLOR(149)

    End Sub

    Private Sub C149_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C149.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(149, C149)

    End Sub

    Private Sub C15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C15.Click

        ' Clicking C15 and then typing "15.5" confirms 16, the even neighbour, so the confirmed
        ' number differs from the clicked swatch.
        Call SET_COLOR(15)

    End Sub

    Private Sub C15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C15.MouseMove

        ' For C15 with channels (0,255,0) the readout ends in "15 :(0,255,0)".
        SELECT_TX.Text = OUT_TX_COLOR(15, C15)

    End Sub

    Private Sub C150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C150.Click

        ' The click on C150 writes 150 to pCOLOR_NO and then calls GET_COLOR. Keep this order if
        ' SET_COLOR is edited, as its own comment requires.
        Call SET_COLOR(150)

    End Sub

    Private Sub C150_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C150.MouseMove

        ' For C150 with BackColor (12,34,56) the readout ends in "150 :(12,34,56)".
        SELECT_TX.Text = OUT_TX_COLOR(150, C150)

    End Sub

    Private Sub C151_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C151.Click

        Call SET_COLOR(151)

    End Sub

    Private Sub C151_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C151.MouseMove

        SELECT_TX.Text = OUT_TX_COLOR(151, C151)

    End Sub

    Private Sub C152_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C152.Click

        ' 152 is within 1 to 263, so clicking C152 and then pressing Button1 closes the dialog
        ' with pCOLOR_NO 152 and pOK_FLG True.
        Call SET_COLOR(152)

    End Sub

    Private Sub C152_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C152.MouseMove

        ' The readout for C152 is rebuilt on every mouse move with identical text while the
        ' pointer stays on the swatch and its colour is unchanged.
        SELECT_TX.Text = OUT_TX_COLOR(152, C152)

    End Sub
End Class
