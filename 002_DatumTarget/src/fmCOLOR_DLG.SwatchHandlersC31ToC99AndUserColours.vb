Partial Public Class fmCOLOR_DLG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every MouseMove handler passes both the swatch's number and the panel itself to
    ''' OUT_TX_COLOR, and puts the result in SELECT_TX. MouseMove fires over and over while the
    ''' pointer moves across a panel, so OUT_TX_COLOR runs many times per hover, not once.
    ''' </summary>
    Private Sub C31_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C31.MouseMove
        ' Handles binds only C31, so sender is already C31, yet the code names the field directly.
        ' To share one method among several panels, the number and the panel would both have to
        ' come from sender instead of being written out.
        SELECT_TX.Text = OUT_TX_COLOR(31, C31)
    End Sub

    ''' <summary>
    ''' Each Click handler hard-codes the number from its panel's name. When adding or copying a
    ''' swatch, change the number, the Handles clause and the panel argument together. Otherwise a
    ''' swatch will select or describe a colour other than the one it shows.
    ''' </summary>
    Private Sub C32_Click(sender As System.Object, e As System.EventArgs) Handles C32.Click
        ' Only the number reaches SET_COLOR. The panel is not passed, so 32 alone tells it which
        ' swatch was clicked.
        SET_COLOR(32)
    End Sub
    ''' <summary>
    ''' The MouseEventArgs are never read. The pointer's X and Y inside C32 make no difference, and
    ''' every move event over the panel builds its text from the same two arguments.
    ''' </summary>
    Private Sub C32_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C32.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(32, C32)
    End Sub

    ''' <summary>
    ''' Click handlers ignore both sender and e, so nothing here looks at which button was pressed
    ''' or where on the panel the click landed.
    ''' </summary>
    Private Sub C33_Click(sender As System.Object, e As System.EventArgs) Handles C33.Click
        SET_COLOR(33)
    End Sub

    ''' <summary>
    ''' Moving from C33 onto C34 replaces the text on the first MouseMove received inside C34. These
    ''' handlers only ever overwrite SELECT_TX and never blank it, so the previous description stays
    ''' until another swatch replaces it.
    ''' </summary>
    Private Sub C33_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C33.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(33, C33)
    End Sub

    ''' <summary>
    ''' A click is normally preceded by at least one MouseMove over the same panel. By the time
    ''' SET_COLOR(34) runs, SELECT_TX therefore usually already shows the text built for swatch 34.
    ''' </summary>
    Private Sub C34_Click(sender As System.Object, e As System.EventArgs) Handles C34.Click
        SET_COLOR(34)
    End Sub

    ''' <summary>
    ''' Whatever string OUT_TX_COLOR returns replaces the box's text without any check. An empty
    ''' result blanks SELECT_TX rather than keeping the earlier description.
    ''' </summary>
    Private Sub C34_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C34.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(34, C34)
    End Sub

    ''' <summary>
    ''' The compiler checks only that C35 exists and has a Click event. It does not check that the
    ''' literal 35 agrees with the name, so a mismatch compiles and runs without any error.
    ''' </summary>
    Private Sub C35_Click(sender As System.Object, e As System.EventArgs) Handles C35.Click
        SET_COLOR(35)
    End Sub

    Private Sub C35_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C35.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(35, C35)
    End Sub

    ''' <summary>
    ''' Neither the click path nor the hover path writes TX1 here. Choosing a swatch therefore does
    ''' not, through these handlers, put its number into the text box or raise TX1_TextChanged.
    ''' </summary>
    Private Sub C36_Click(sender As System.Object, e As System.EventArgs) Handles C36.Click
        SET_COLOR(36)
    End Sub
    Private Sub C36_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C36.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(36, C36)
    End Sub

    Private Sub C37_Click(sender As System.Object, e As System.EventArgs) Handles C37.Click
        SET_COLOR(37)
    End Sub

    Private Sub C37_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C37.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(37, C37)
    End Sub

    Private Sub C38_Click(sender As System.Object, e As System.EventArgs) Handles C38.Click
        SET_COLOR(38)
    End Sub
    Private Sub C38_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C38.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(38, C38)
    End Sub

    Private Sub C39_Click(sender As System.Object, e As System.EventArgs) Handles C39.Click
        SET_COLOR(39)
    End Sub

    Private Sub C39_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C39.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(39, C39)
    End Sub

    ''' <summary>
    ''' Handlers are ordered by name as text, so C4 sits between C39 and C40, and C5 to C9 follow
    ''' the same pattern. Search by name rather than by numeric position.
    ''' </summary>
    Private Sub C4_Click(sender As System.Object, e As System.EventArgs) Handles C4.Click
        ' Typing 4 in TX1 and clicking C4 end up on the same number by different routes. The click
        ' passes 4 to SET_COLOR, while typing assigns pCOLOR_NO = 4 itself and then calls
        ' GET_COLOR for the preview. A change to either route does not carry over to the other.
        SET_COLOR(4)
    End Sub

    Private Sub C4_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C4.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(4, C4)
    End Sub

    Private Sub C40_Click(sender As System.Object, e As System.EventArgs) Handles C40.Click
        SET_COLOR(40)
    End Sub
    Private Sub C40_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C40.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(40, C40)
    End Sub

    ''' <summary>
    ''' Windows Forms raises Click when the button is released with the pointer still inside the
    ''' panel. Pressing on C41 and releasing outside it runs no SET_COLOR call at all.
    ''' </summary>
    Private Sub C41_Click(sender As System.Object, e As System.EventArgs) Handles C41.Click
        SET_COLOR(41)
    End Sub

    Private Sub C41_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C41.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(41, C41)
    End Sub

    Private Sub C42_Click(sender As System.Object, e As System.EventArgs) Handles C42.Click
        SET_COLOR(42)
    End Sub

    Private Sub C42_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C42.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(42, C42)
    End Sub

    Private Sub C43_Click(sender As System.Object, e As System.EventArgs) Handles C43.Click
        SET_COLOR(43)
    End Sub

    Private Sub C43_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C43.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(43, C43)
    End Sub

    Private Sub C44_Click(sender As System.Object, e As System.EventArgs) Handles C44.Click
        SET_COLOR(44)
    End Sub
    Private Sub C44_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C44.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(44, C44)
    End Sub

    Private Sub C45_Click(sender As System.Object, e As System.EventArgs) Handles C45.Click
        SET_COLOR(45)
    End Sub

    Private Sub C45_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C45.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(45, C45)
    End Sub

    Private Sub C46_Click(sender As System.Object, e As System.EventArgs) Handles C46.Click
        SET_COLOR(46)
    End Sub
    Private Sub C46_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C46.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(46, C46)
    End Sub

    Private Sub C47_Click(sender As System.Object, e As System.EventArgs) Handles C47.Click
        SET_COLOR(47)
    End Sub

    Private Sub C47_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C47.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(47, C47)
    End Sub

    Private Sub C48_Click(sender As System.Object, e As System.EventArgs) Handles C48.Click
        SET_COLOR(48)
    End Sub

    Private Sub C48_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C48.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(48, C48)
    End Sub

    Private Sub C49_Click(sender As System.Object, e As System.EventArgs) Handles C49.Click
        SET_COLOR(49)
    End Sub

    Private Sub C49_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C49.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(49, C49)
    End Sub

    Private Sub C5_Click(sender As System.Object, e As System.EventArgs) Handles C5.Click
        SET_COLOR(5)
    End Sub

    Private Sub C5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C5.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(5, C5)
    End Sub

    ''' <summary>
    ''' SET_COLOR is called as a statement, so any value it might return is discarded by the
    ''' language.
    ''' </summary>
    Private Sub C50_Click(sender As System.Object, e As System.EventArgs) Handles C50.Click
        SET_COLOR(50)
    End Sub
    Private Sub C50_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C50.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(50, C50)
    End Sub

    Private Sub C51_Click(sender As System.Object, e As System.EventArgs) Handles C51.Click
        SET_COLOR(51)
    End Sub

    Private Sub C51_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C51.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(51, C51)
    End Sub

    Private Sub C52_Click(sender As System.Object, e As System.EventArgs) Handles C52.Click
        SET_COLOR(52)
    End Sub

    Private Sub C52_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C52.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(52, C52)
    End Sub

    Private Sub C53_Click(sender As System.Object, e As System.EventArgs) Handles C53.Click
        SET_COLOR(53)
    End Sub
    Private Sub C53_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C53.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(53, C53)
    End Sub

    Private Sub C54_Click(sender As System.Object, e As System.EventArgs) Handles C54.Click
        SET_COLOR(54)
    End Sub

    Private Sub C54_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C54.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(54, C54)
    End Sub

    Private Sub C55_Click(sender As System.Object, e As System.EventArgs) Handles C55.Click
        SET_COLOR(55)
    End Sub

    Private Sub C55_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C55.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(55, C55)
    End Sub

    Private Sub C56_Click(sender As System.Object, e As System.EventArgs) Handles C56.Click
        SET_COLOR(56)
    End Sub

    Private Sub C56_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C56.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(56, C56)
    End Sub

    Private Sub C57_Click(sender As System.Object, e As System.EventArgs) Handles C57.Click
        SET_COLOR(57)
    End Sub

    Private Sub C57_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C57.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(57, C57)
    End Sub

    Private Sub C58_Click(sender As System.Object, e As System.EventArgs) Handles C58.Click
        SET_COLOR(58)
    End Sub
    Private Sub C58_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C58.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(58, C58)
    End Sub

    Private Sub C59_Click(sender As System.Object, e As System.EventArgs) Handles C59.Click
        SET_COLOR(59)
    End Sub

    Private Sub C59_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C59.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(59, C59)
    End Sub

    Private Sub C6_Click(sender As System.Object, e As System.EventArgs) Handles C6.Click
        SET_COLOR(6)
    End Sub

    Private Sub C6_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C6.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(6, C6)
    End Sub

    ''' <summary>
    ''' SELECT_TX changes only when a MouseMove event actually arrives inside a panel. A quick sweep
    ''' across a row can skip a narrow swatch entirely and leave the text of an earlier one.
    ''' </summary>
    Private Sub C60_Click(sender As System.Object, e As System.EventArgs) Handles C60.Click
        SET_COLOR(60)
    End Sub
    Private Sub C60_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C60.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(60, C60)
    End Sub

    Private Sub C61_Click(sender As System.Object, e As System.EventArgs) Handles C61.Click
        SET_COLOR(61)
    End Sub

    Private Sub C61_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C61.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(61, C61)
    End Sub

    Private Sub C62_Click(sender As System.Object, e As System.EventArgs) Handles C62.Click
        SET_COLOR(62)
    End Sub
    Private Sub C62_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C62.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(62, C62)
    End Sub

    Private Sub C63_Click(sender As System.Object, e As System.EventArgs) Handles C63.Click
        SET_COLOR(63)
    End Sub

    Private Sub C63_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C63.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(63, C63)
    End Sub

    Private Sub C64_Click(sender As System.Object, e As System.EventArgs) Handles C64.Click
        ' Nothing in this handler catches exceptions. Anything thrown by SET_COLOR passes straight
        ' out to the form's event dispatch.
        SET_COLOR(64)
    End Sub
    Private Sub C64_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C64.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(64, C64)
    End Sub

    Private Sub C65_Click(sender As System.Object, e As System.EventArgs) Handles C65.Click
        SET_COLOR(65)
    End Sub

    Private Sub C65_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C65.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(65, C65)
    End Sub

    Private Sub C66_Click(sender As System.Object, e As System.EventArgs) Handles C66.Click
        SET_COLOR(66)
    End Sub

    Private Sub C66_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C66.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(66, C66)
    End Sub

    Private Sub C67_Click(sender As System.Object, e As System.EventArgs) Handles C67.Click
        SET_COLOR(67)
    End Sub

    Private Sub C67_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C67.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(67, C67)
    End Sub

    Private Sub C68_Click(sender As System.Object, e As System.EventArgs) Handles C68.Click
        SET_COLOR(68)
    End Sub
    Private Sub C68_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C68.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(68, C68)
    End Sub

    Private Sub C69_Click(sender As System.Object, e As System.EventArgs) Handles C69.Click
        ' Every number passed by the Click handlers here, 4 to 9 and 32 to 99, lies inside TX1's
        ' accepted range of 1 to 263, so each of these swatches can also be chosen by typing its
        ' number.
        SET_COLOR(69)
    End Sub

    Private Sub C69_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C69.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(69, C69)
    End Sub

    Private Sub C7_Click(sender As System.Object, e As System.EventArgs) Handles C7.Click
        SET_COLOR(7)
    End Sub

    Private Sub C7_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C7.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(7, C7)
    End Sub

    Private Sub C70_Click(sender As System.Object, e As System.EventArgs) Handles C70.Click
        SET_COLOR(70)
    End Sub
    Private Sub C70_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C70.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(70, C70)
    End Sub

    Private Sub C71_Click(sender As System.Object, e As System.EventArgs) Handles C71.Click
        SET_COLOR(71)
    End Sub
    Private Sub C71_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C71.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(71, C71)
    End Sub

    Private Sub C72_Click(sender As System.Object, e As System.EventArgs) Handles C72.Click
        SET_COLOR(72)
    End Sub
    Private Sub C72_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C72.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(72, C72)
    End Sub

    Private Sub C73_Click(sender As System.Object, e As System.EventArgs) Handles C73.Click
        SET_COLOR(73)
    End Sub
    Private Sub C73_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C73.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(73, C73)
    End Sub

    Private Sub C74_Click(sender As System.Object, e As System.EventArgs) Handles C74.Click
        SET_COLOR(74)
    End Sub

    Private Sub C74_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C74.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(74, C74)
    End Sub

    Private Sub C75_Click(sender As System.Object, e As System.EventArgs) Handles C75.Click
        SET_COLOR(75)
    End Sub

    Private Sub C75_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C75.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(75, C75)
    End Sub

    Private Sub C76_Click(sender As System.Object, e As System.EventArgs) Handles C76.Click
        SET_COLOR(76)
    End Sub

    Private Sub C76_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C76.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(76, C76)
    End Sub

    Private Sub C77_Click(sender As System.Object, e As System.EventArgs) Handles C77.Click
        SET_COLOR(77)
    End Sub
    Private Sub C77_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C77.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(77, C77)
    End Sub

    Private Sub C78_Click(sender As System.Object, e As System.EventArgs) Handles C78.Click
        SET_COLOR(78)
    End Sub
    Private Sub C78_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C78.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(78, C78)
    End Sub

    Private Sub C79_Click(sender As System.Object, e As System.EventArgs) Handles C79.Click
        SET_COLOR(79)
    End Sub
    Private Sub C79_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C79.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(79, C79)
    End Sub

    Private Sub C8_Click(sender As System.Object, e As System.EventArgs) Handles C8.Click
        SET_COLOR(8)
    End Sub

    Private Sub C8_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C8.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(8, C8)
    End Sub

    Private Sub C80_Click(sender As System.Object, e As System.EventArgs) Handles C80.Click
        SET_COLOR(80)
    End Sub

    Private Sub C80_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C80.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(80, C80)
    End Sub

    Private Sub C81_Click(sender As System.Object, e As System.EventArgs) Handles C81.Click
        SET_COLOR(81)
    End Sub


    Private Sub C81_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C81.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(81, C81)
    End Sub

    Private Sub C82_Click(sender As System.Object, e As System.EventArgs) Handles C82.Click
        SET_COLOR(82)
    End Sub

    Private Sub C82_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C82.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(82, C82)
    End Sub

    Private Sub C83_Click(sender As System.Object, e As System.EventArgs) Handles C83.Click
        SET_COLOR(83)
    End Sub

    Private Sub C83_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C83.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(83, C83)
    End Sub

    Private Sub C84_Click(sender As System.Object, e As System.EventArgs) Handles C84.Click
        SET_COLOR(84)
    End Sub

    Private Sub C84_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C84.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(84, C84)
    End Sub

    Private Sub C85_Click(sender As System.Object, e As System.EventArgs) Handles C85.Click
        SET_COLOR(85)
    End Sub
    Private Sub C85_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C85.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(85, C85)
    End Sub

    Private Sub C86_Click(sender As System.Object, e As System.EventArgs) Handles C86.Click
        SET_COLOR(86)
    End Sub

    Private Sub C86_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C86.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(86, C86)
    End Sub

    Private Sub C87_Click(sender As System.Object, e As System.EventArgs) Handles C87.Click
        SET_COLOR(87)
    End Sub

    Private Sub C87_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C87.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(87, C87)
    End Sub

    Private Sub C88_Click(sender As System.Object, e As System.EventArgs) Handles C88.Click
        SET_COLOR(88)
    End Sub
    Private Sub C88_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C88.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(88, C88)
    End Sub

    Private Sub C89_Click(sender As System.Object, e As System.EventArgs) Handles C89.Click
        SET_COLOR(89)
    End Sub

    Private Sub C89_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C89.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(89, C89)
    End Sub

    ''' <summary>
    ''' C9 sits after C89 and before C90 because the names sort as text, but the number it passes is
    ''' still the single digit 9.
    ''' </summary>
    Private Sub C9_Click(sender As System.Object, e As System.EventArgs) Handles C9.Click
        SET_COLOR(9)
    End Sub

    Private Sub C9_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C9.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(9, C9)
    End Sub

    Private Sub C90_Click(sender As System.Object, e As System.EventArgs) Handles C90.Click
        SET_COLOR(90)
    End Sub
    Private Sub C90_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C90.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(90, C90)
    End Sub

    Private Sub C91_Click(sender As System.Object, e As System.EventArgs) Handles C91.Click
        SET_COLOR(91)
    End Sub

    Private Sub C91_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C91.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(91, C91)
    End Sub

    Private Sub C92_Click(sender As System.Object, e As System.EventArgs) Handles C92.Click
        SET_COLOR(92)
    End Sub
    Private Sub C92_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C92.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(92, C92)
    End Sub

    Private Sub C93_Click(sender As System.Object, e As System.EventArgs) Handles C93.Click
        SET_COLOR(93)
    End Sub
    Private Sub C93_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C93.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(93, C93)
    End Sub

    Private Sub C94_Click(sender As System.Object, e As System.EventArgs) Handles C94.Click
        SET_COLOR(94)
    End Sub
    Private Sub C94_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C94.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(94, C94)
    End Sub

    Private Sub C95_Click(sender As System.Object, e As System.EventArgs) Handles C95.Click
        SET_COLOR(95)
    End Sub
    Private Sub C95_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C95.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(95, C95)
    End Sub

    Private Sub C96_Click(sender As System.Object, e As System.EventArgs) Handles C96.Click
        SET_COLOR(96)
    End Sub
    Private Sub C96_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C96.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(96, C96)
    End Sub

    Private Sub C97_Click(sender As System.Object, e As System.EventArgs) Handles C97.Click
        SET_COLOR(97)
    End Sub
    Private Sub C97_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C97.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(97, C97)
    End Sub

    Private Sub C98_Click(sender As System.Object, e As System.EventArgs) Handles C98.Click
        SET_COLOR(98)
    End Sub
    Private Sub C98_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C98.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(98, C98)
    End Sub

    ''' <summary>
    ''' C99 is the last Click-based swatch here. The group that follows, from C256, hooks
    ''' MouseClick, so copying a handler across that boundary means changing the event name in the
    ''' Handles clause as well as the number.
    ''' </summary>
    Private Sub C99_Click(sender As System.Object, e As System.EventArgs) Handles C99.Click
        SET_COLOR(99)
    End Sub
    Private Sub C99_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C99.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(99, C99)
    End Sub

    ''' <summary>
    ''' TextChanged fires on every keystroke, on paste, on clearing the box, and when code assigns
    ''' TX1.Text. Partial input is therefore checked as it is typed. For example, typing 300 accepts
    ''' and previews 3, then 30, and only rejects 300. An empty box is left alone while the user
    ''' types a new number; Button1 still rejects it.
    ''' </summary>
    Private Sub TX1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TX1.TextChanged
        ' Unlike the swatch handlers, this handler never calls SET_COLOR or writes SELECT_TX. On
        ' success its only visible effect is N_COLOR's BackColor, and its only stored effect is
        ' pCOLOR_NO.
        Dim n As Integer

        ' This line is reached when the user selects all the text and presses Delete, which raises
        ' TextChanged with an empty box. The method returns here, so pCOLOR_NO keeps the last
        ' accepted number and N_COLOR keeps its colour.
        If TX1.Text = "" Then Exit Sub

        ' The conversion is wrapped because CInt on a string throws rather than returning a
        ' failure value.
        Try
            ' CInt on a string rounds to the nearest whole number, with ties going to the even
            ' one. So "263.4" becomes 263 and is accepted, "0.4" becomes 0 and is rejected, and
            ' "2.5" becomes 2. Visual Basic conversion also reads "&H" hexadecimal text, so "&H10"
            ' becomes 16. Text outside the Integer range throws OverflowException, and non-numeric
            ' text throws InvalidCastException. Both are caught below.
            n = CInt(TX1.Text)

        Catch ex As Exception
            ' Any conversion failure, whatever the exception type, shows the same message and
            ' leaves before pCOLOR_NO or the preview is touched.
            MsgBox("入力した数値が正しくありません。", MsgBoxStyle.Critical, G_PROG_TITLE)
            ' MsgBox is modal, so this line runs only after the user dismisses the message. TX1
            ' still holds the rejected text, and the next edit runs the whole check again. For
            ' example, starting a negative number shows the message at once, because "-" alone
            ' cannot convert. Typing 5 to make "-5" then converts to -5 and is reported again by
            ' the range check below, so a minus sign costs two messages.
            Exit Sub

        End Try

        ' Accepts 1 to 263 inclusive, and 263 matches the highest swatch, C263. Numbers such as 1
        ' to 3, 10 to 30 and 100 to 255 pass this check even though no swatch panel carries them.
        ' Or evaluates both sides, which makes no difference here since both are plain
        ' comparisons.
        If n <= 0 Or n >= 264 Then
            ' Out-of-range numbers get the same text as unconvertible input, so the user cannot
            ' tell the two cases apart from the message.
            MsgBox("入力した数値が正しくありません。", MsgBoxStyle.Critical, G_PROG_TITLE)
            ' With 30 already accepted, typing another 0 gives "300", which is reported here and
            ' leaves pCOLOR_NO at 30. Pressing Backspace gives "30", which passes again and
            ' reapplies the same preview. Typing "0" first is rejected, but going on to "05"
            ' converts to 5 and is accepted.
            Exit Sub
        End If

        ' Assigned only after both checks pass, so a rejected entry leaves the last accepted
        ' number and its preview unchanged.
        pCOLOR_NO = n

        ' GET_COLOR takes no argument, so the number to preview is not passed to it here. Keep the
        ' assignment above ahead of this call.
        Me.N_COLOR.BackColor = GET_COLOR()

    End Sub

    ''' <summary>
    ''' MouseClick is used here instead of Click. The handler does not look at e.Button, so left,
    ''' right and middle clicks all select the colour.
    ''' </summary>
    Private Sub C256_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C256.MouseClick
        ' TX1's range check accepts 256, so typing 256 and clicking this panel both end up on the
        ' number 256, though only the click goes through SET_COLOR.
        SET_COLOR(256)
    End Sub

    ''' <summary>
    ''' The same pattern as the lower swatches: number and panel must stay in step with the name.
    ''' </summary>
    Private Sub C256_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C256.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(256, C256)
    End Sub

    ''' <summary>
    ''' From C257 to C261 the MouseMove handler is declared before the MouseClick handler, while
    ''' C256, C262 and C263 declare MouseClick first. The order has no effect, because each Handles
    ''' clause binds its own event.
    ''' </summary>
    Private Sub C257_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C257.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(257, C257)
    End Sub
    Private Sub C257_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C257.MouseClick
        SET_COLOR(257)
    End Sub

    Private Sub C258_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C258.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(258, C258)
    End Sub
    Private Sub C258_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C258.MouseClick
        SET_COLOR(258)
    End Sub

    Private Sub C259_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C259.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(259, C259)
    End Sub
    Private Sub C259_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C259.MouseClick
        SET_COLOR(259)
    End Sub

    ''' <summary>
    ''' The numbers 256 to 263 form an unbroken run of eight swatches. Each has one MouseMove and
    ''' one MouseClick handler, and each literal matches the digits in its panel's name.
    ''' </summary>
    Private Sub C260_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C260.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(260, C260)
    End Sub
    Private Sub C260_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C260.MouseClick
        SET_COLOR(260)
    End Sub

    Private Sub C261_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C261.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(261, C261)
    End Sub
    Private Sub C261_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C261.MouseClick
        SET_COLOR(261)
    End Sub

    Private Sub C262_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C262.MouseClick
        SET_COLOR(262)
    End Sub
    Private Sub C262_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C262.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(262, C262)
    End Sub

    ''' <summary>
    ''' 263 is the upper bound of TX1's accepted range: typing 263 passes the n &gt;= 264 test, and
    ''' typing 264 fails it. Adding a swatch above C263 therefore also means widening that test
    ''' before its number can be typed.
    ''' </summary>
    Private Sub C263_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C263.MouseClick
        SET_COLOR(263)
    End Sub
    ''' <summary>
    ''' The hover call here has the same shape as every other swatch, the number followed by its own
    ''' panel, so the description for the top swatch is built the same way as for C4.
    ''' </summary>
    Private Sub C263_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C263.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(263, C263)
    End Sub

    ''' <summary>
    ''' InitializeComponent assigns the WithEvents panel fields, and that assignment is what
    ''' attaches the Handles clauses. No swatch or text handler can run before it completes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
