Partial Class fmCOLOR_DLG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each cell Cn has one Click handler and one MouseMove handler, bound by its Handles clause
    ''' rather than by method name. Handles C153.Click only compiles while C153 is a WithEvents
    ''' field of this form, so renaming a cell means editing both clauses. If another method in this
    ''' class also lists C153.Click, both run on a single click.
    ''' </summary>
    Private Sub C153_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C153.Click
        ' The color number comes from this literal, not from sender, so it must equal the digits
        ' in the cell's name: C153 passes 153. A copied handler whose literal was not updated
        ' selects a different color than the one clicked, and nothing reports it.
        Call SET_COLOR(153)
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer moves inside the cell, not once on entry, so
    ''' OUT_TX_COLOR runs on every movement. The MouseEventArgs is not read, so the caption depends
    ''' only on which cell is under the pointer, never on where inside it.
    ''' </summary>
    Private Sub C153_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C153.MouseMove
        ' The number and the control passed here must belong to the same cell, as 153 and C153 do.
        ' Pairing one cell's number with another cell's control makes the caption describe a
        ' mismatched pair. That would also disagree with what the Click handler above selects.
        SELECT_TX.Text = OUT_TX_COLOR(153, C153)
    End Sub
    ''' <summary>
    ''' The literal 154 comes from the digits of C154's name, not from the handler's place in the
    ''' file. Moving handlers, or inserting a new cell between C153 and C154, leaves 154 as it is,
    ''' so a new cell needs its own literal and its own Handles clause.
    ''' </summary>
    Private Sub C154_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C154.Click
        ' SET_COLOR runs synchronously inside the Click event, so whatever it changes is already
        ' done by the time this handler returns.
        Call SET_COLOR(154)
    End Sub

    ''' <summary>
    ''' The control argument is the field C154 rather than sender. If another control were added to
    ''' this Handles clause, movement over that control would still produce the caption for C154 and
    ''' the number 154.
    ''' </summary>
    Private Sub C154_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C154.MouseMove
        ' Nothing caches the result. Every MouseMove calls OUT_TX_COLOR(154, C154) again and
        ' overwrites SELECT_TX.Text, so the caption is recomputed from the number and the control
        ' on each movement, not once when the pointer arrives.
        SELECT_TX.Text = OUT_TX_COLOR(154, C154)
    End Sub
    ''' <summary>
    ''' Neither sender nor e is read, so this handler cannot tell one kind of click from another.
    ''' Whatever makes C155 raise Click leads to the same SET_COLOR(155) call.
    ''' </summary>
    Private Sub C155_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C155.Click
        Call SET_COLOR(155)
    End Sub

    ''' <summary>
    ''' Within this file, SELECT_TX.Text is written by the cells' MouseMove handlers and by the
    ''' form's own MouseMove handler and by nothing else. So the caption set here for 155 stays
    ''' until one of those runs again.
    ''' </summary>
    Private Sub C155_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C155.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(155, C155)
    End Sub
    ''' <summary>
    ''' From C153 to C159 the text order of the names matches numeric order, because the names share
    ''' C15 and differ in the last digit alone. The match breaks at C16, so the file cannot be read
    ''' as a simple count.
    ''' </summary>
    Private Sub C156_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C156.Click
        Call SET_COLOR(156)
    End Sub

    ''' <summary>
    ''' The MouseMove handlers take (Object, MouseEventArgs), matching the MouseEventHandler
    ''' delegate behind MouseMove. The Click handlers spell the first parameter System.Object, which
    ''' is the same type, so both forms satisfy their Handles clauses.
    ''' </summary>
    Private Sub C156_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C156.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(156, C156)
    End Sub
    ''' <summary>
    ''' Click and MouseMove for C157 share nothing in this file apart from the literal 157. The
    ''' click does not touch SELECT_TX, so after a click the caption still shows whatever the last
    ''' MouseMove wrote.
    ''' </summary>
    Private Sub C157_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C157.Click
        Call SET_COLOR(157)
    End Sub

    Private Sub C157_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C157.MouseMove
        ' Assigning Text replaces the whole caption, and nothing from a previous cell's
        ' description is kept or appended. Moving from C156 onto C157 therefore leaves only the
        ' text produced for 157.
        SELECT_TX.Text = OUT_TX_COLOR(157, C157)
    End Sub
    Private Sub C158_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C158.Click
        ' Call is optional before a Sub call in Visual Basic, so SET_COLOR(158) behaves the same
        ' with or without it. Dropping the keyword here would not change what a click on C158
        ' does.
        Call SET_COLOR(158)
    End Sub

    Private Sub C158_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C158.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(158, C158)
    End Sub
    ''' <summary>
    ''' C159 comes before C16 because, after the shared C1, the characters '5' and '6' are compared
    ''' and '5' sorts first. The length of the digit string plays no part until one name runs out of
    ''' characters.
    ''' </summary>
    Private Sub C159_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C159.Click
        Call SET_COLOR(159)
    End Sub

    ''' <summary>
    ''' Being Private and bound by Handles, this method runs for C159 movements without other code
    ''' calling it. A direct call from elsewhere in the class would also update the caption, since
    ''' the sender and e it is given are ignored.
    ''' </summary>
    Private Sub C159_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C159.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(159, C159)
    End Sub
    ''' <summary>
    ''' The handlers sit in text order of their names, so C16 follows C159 and C2 follows C199.
    ''' Method order has no effect on which handler runs for which cell, because only the Handles
    ''' clauses bind them.
    ''' </summary>
    Private Sub C16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C16.Click
        ' Two-digit cells follow the same rule as three-digit ones: C16 passes 16, with no padding
        ' or offset added to the number.
        Call SET_COLOR(16)
    End Sub

    Private Sub C16_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C16.MouseMove
        ' As with the three-digit cells, the literal 16 and the control C16 must stay paired.
        ' Otherwise the caption describes a different color than a click on this cell would
        ' select.
        SELECT_TX.Text = OUT_TX_COLOR(16, C16)
    End Sub
    ''' <summary>
    ''' C160 follows C16 because C16's name is a prefix of C160's, and the shorter name sorts first.
    ''' So the values 16 and 160, ten times apart, sit in adjacent handlers.
    ''' </summary>
    Private Sub C160_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C160.Click
        ' 160 is the first literal above 159 in this file. Because the handlers are not laid out
        ' in numeric order, each literal has to be checked against the name in its own Handles
        ' clause rather than against its neighbours.
        Call SET_COLOR(160)
    End Sub

    Private Sub C160_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C160.MouseMove
        ' C160 appears here as the argument and in the Handles clause above, and 160 appears as
        ' the number. Renaming or renumbering the cell means updating all three, so that the
        ' caption comes from the same control that raised the event.
        SELECT_TX.Text = OUT_TX_COLOR(160, C160)
    End Sub
    ''' <summary>
    ''' Nothing in this handler catches exceptions. If SET_COLOR(161) throws, the exception leaves
    ''' the Click event and reaches the form's message loop instead of being handled for this cell.
    ''' </summary>
    Private Sub C161_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C161.Click
        Call SET_COLOR(161)
    End Sub

    ''' <summary>
    ''' MouseMove can fire many times while the pointer travels across C161. Each time, the work is
    ''' one OUT_TX_COLOR call followed by one Text assignment, so anything slow inside OUT_TX_COLOR
    ''' is repeated at that rate.
    ''' </summary>
    Private Sub C161_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C161.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(161, C161)
    End Sub
    ''' <summary>
    ''' The names C160 to C169 share C16, so their handlers appear in numeric order. The order
    ''' changes after C169, where C17 follows.
    ''' </summary>
    Private Sub C162_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C162.Click
        Call SET_COLOR(162)
    End Sub

    Private Sub C162_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C162.MouseMove
        ' The result is assigned straight to SELECT_TX.Text without a check. Whatever OUT_TX_COLOR
        ' returns for 162 and C162 is what the user sees, with no fallback text in this handler.
        SELECT_TX.Text = OUT_TX_COLOR(162, C162)
    End Sub
    ''' <summary>
    ''' 163 is an Integer literal fixed at compile time, and nothing reads the cell's name or
    ''' properties at run time. Changing C163's appearance or caption therefore leaves the number
    ''' that reaches SET_COLOR unchanged.
    ''' </summary>
    Private Sub C163_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C163.Click
        Call SET_COLOR(163)
    End Sub

    Private Sub C163_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C163.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(163, C163)
    End Sub
    Private Sub C164_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C164.Click
        Call SET_COLOR(164)
    End Sub

    Private Sub C164_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C164.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(164, C164)
    End Sub
    ''' <summary>
    ''' This handler gives the user no feedback of its own after SET_COLOR(165) returns. Any visible
    ''' result of the click comes from SET_COLOR or from later events, not from code here.
    ''' </summary>
    Private Sub C165_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C165.Click
        Call SET_COLOR(165)
    End Sub

    Private Sub C165_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C165.MouseMove
        ' Windows Forms raises MouseMove on the thread that owns the form's controls, so setting
        ' SELECT_TX.Text directly here needs no Invoke or other marshalling.
        SELECT_TX.Text = OUT_TX_COLOR(165, C165)
    End Sub
    Private Sub C166_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C166.Click
        Call SET_COLOR(166)
    End Sub

    Private Sub C166_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C166.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(166, C166)
    End Sub
    Private Sub C167_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C167.Click
        Call SET_COLOR(167)
    End Sub

    ''' <summary>
    ''' C167 follows C166 in both text and numeric order. The two orders differ where names differ
    ''' in length, as at C169, C17 and C170 below.
    ''' </summary>
    Private Sub C167_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C167.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(167, C167)
    End Sub
    Private Sub C168_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C168.Click
        Call SET_COLOR(168)
    End Sub

    Private Sub C168_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C168.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(168, C168)
    End Sub
    ''' <summary>
    ''' C169 is the last name starting with C16 here. The next handlers are C17 and C170, so the
    ''' literals go 169, 17, 170 across three consecutive cells.
    ''' </summary>
    Private Sub C169_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C169.Click
        Call SET_COLOR(169)
    End Sub

    Private Sub C169_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C169.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(169, C169)
    End Sub
    ''' <summary>
    ''' C17 sorts after C169 because, after the shared C1, '7' is compared with '6' and sorts later.
    ''' With 169 and 170 on either side, a mistyped literal here would not stand out by its value.
    ''' </summary>
    Private Sub C17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C17.Click
        Call SET_COLOR(17)
    End Sub

    Private Sub C17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C17.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(17, C17)
    End Sub
    ''' <summary>
    ''' C170 follows C17 because C17 is a prefix of C170. From here to C179 the names share C17 and
    ''' run in numeric order.
    ''' </summary>
    Private Sub C170_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C170.Click
        Call SET_COLOR(170)
    End Sub

    Private Sub C170_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C170.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(170, C170)
    End Sub
    ''' <summary>
    ''' If C171 is disabled, Windows Forms raises no Click or MouseMove for it, so neither
    ''' SET_COLOR(171) nor the caption for 171 is reached until it is enabled again. The same holds
    ''' while it is hidden.
    ''' </summary>
    Private Sub C171_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C171.Click
        Call SET_COLOR(171)
    End Sub

    Private Sub C171_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C171.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(171, C171)
    End Sub
    Private Sub C172_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C172.Click
        Call SET_COLOR(172)
    End Sub

    Private Sub C172_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C172.MouseMove
        ' Each cell has its own pair of handlers, as C182 has here, instead of one shared handler
        ' reading sender. So a cell added to the form gets no click response and no caption from
        ' this file until its own pair is written.
        SELECT_TX.Text = OUT_TX_COLOR(172, C172)
    End Sub
    Private Sub C173_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C173.Click
        Call SET_COLOR(173)
    End Sub

    Private Sub C173_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C173.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(173, C173)
    End Sub
    ''' <summary>
    ''' The Click event's EventArgs carries no position, and this handler needs none. Clicking
    ''' anywhere on C174 leads to SET_COLOR(174).
    ''' </summary>
    Private Sub C174_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C174.Click
        Call SET_COLOR(174)
    End Sub

    Private Sub C174_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C174.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(174, C174)
    End Sub
    Private Sub C175_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C175.Click
        Call SET_COLOR(175)
    End Sub

    Private Sub C175_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C175.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(175, C175)
    End Sub
    Private Sub C176_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C176.Click
        Call SET_COLOR(176)
    End Sub

    Private Sub C176_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C176.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(176, C176)
    End Sub
    Private Sub C177_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C177.Click
        Call SET_COLOR(177)
    End Sub

    Private Sub C177_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C177.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(177, C177)
    End Sub
    ''' <summary>
    ''' Between C170 and C186 no shorter name falls in among the three-digit ones. Text and numeric
    ''' order therefore agree across this stretch, and C178 sits between C177 and C179 in both.
    ''' </summary>
    Private Sub C178_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C178.Click
        Call SET_COLOR(178)
    End Sub

    Private Sub C178_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C178.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(178, C178)
    End Sub
    Private Sub C179_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C179.Click
        Call SET_COLOR(179)
    End Sub

    Private Sub C179_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C179.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(179, C179)
    End Sub
    ''' <summary>
    ''' C180 follows C179 because, after the shared C1, '8' sorts after '7' at the third character.
    ''' The C18 run continues in numeric order up to C186, just before the form-level handler.
    ''' </summary>
    Private Sub C180_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C180.Click
        Call SET_COLOR(180)
    End Sub

    Private Sub C180_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C180.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(180, C180)
    End Sub
    Private Sub C181_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C181.Click
        Call SET_COLOR(181)
    End Sub

    ''' <summary>
    ''' Mouse position inside C181 is not read, so the work done here is the same for a small
    ''' movement and a large one. The number of MouseMove events alone decides how often the caption
    ''' is rebuilt.
    ''' </summary>
    Private Sub C181_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C181.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(181, C181)
    End Sub
    Private Sub C182_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C182.Click
        Call SET_COLOR(182)
    End Sub

    Private Sub C182_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C182.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(182, C182)
    End Sub
    ''' <summary>
    ''' The click on C183 selects by number alone: SET_COLOR receives 183 and not the control. The
    ''' MouseMove handler below passes both 183 and C183 to OUT_TX_COLOR.
    ''' </summary>
    Private Sub C183_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C183.Click
        Call SET_COLOR(183)
    End Sub

    Private Sub C183_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C183.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(183, C183)
    End Sub
    Private Sub C184_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C184.Click
        Call SET_COLOR(184)
    End Sub

    Private Sub C184_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C184.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(184, C184)
    End Sub
    ''' <summary>
    ''' This handler supplies nothing to SET_COLOR but the number 185. No information about an
    ''' earlier selection or about the clicked control is passed along.
    ''' </summary>
    Private Sub C185_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C185.Click
        Call SET_COLOR(185)
    End Sub

    Private Sub C185_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C185.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(185, C185)
    End Sub
    Private Sub C186_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C186.Click
        Call SET_COLOR(186)
    End Sub

    Private Sub C186_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C186.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(186, C186)
    End Sub

    ''' <summary>
    ''' The form's own MouseMove fires only while the pointer is over the bare form surface, because
    ''' Windows Forms sends mouse events to the child control under the pointer. So the caption
    ''' clears when the pointer leaves a cell across a gap or margin. Moving straight from one cell
    ''' onto a touching cell raises only that cell's MouseMove, so its description replaces the old
    ''' one without a blank step.
    ''' </summary>
    Private Sub fmCOLOR_DLG_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' The caption is blanked here on the bare form. While the pointer rests on a cell, that
        ' cell's description stays. It is also rewritten on every small movement inside the cell.
        SELECT_TX.Text = ""
    End Sub
    ''' <summary>
    ''' The form-level handler above sits between the C186 and C187 handlers. That placement does
    ''' not change which events either one receives.
    ''' </summary>
    Private Sub C187_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C187.Click
        Call SET_COLOR(187)
    End Sub

    Private Sub C187_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C187.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(187, C187)
    End Sub
    Private Sub C188_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C188.Click
        Call SET_COLOR(188)
    End Sub

    Private Sub C188_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C188.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(188, C188)
    End Sub
    ''' <summary>
    ''' The click handler does not depend on the caption. SET_COLOR(189) runs whether or not
    ''' SELECT_TX currently describes 189.
    ''' </summary>
    Private Sub C189_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C189.Click
        Call SET_COLOR(189)
    End Sub

    Private Sub C189_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C189.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(189, C189)
    End Sub
    ''' <summary>
    ''' C19 sits between C189 and C190. It follows C189 because '9' sorts after '8' at the third
    ''' character, and it precedes C190 because its name is a prefix of C190's.
    ''' </summary>
    Private Sub C19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C19.Click
        Call SET_COLOR(19)
    End Sub

    Private Sub C19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C19.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(19, C19)
    End Sub
    ''' <summary>
    ''' From C190 to C199 the names share C19 and run in numeric order. After C199, text order
    ''' returns to the two-character name C2.
    ''' </summary>
    Private Sub C190_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C190.Click
        Call SET_COLOR(190)
    End Sub

    Private Sub C190_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C190.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(190, C190)
    End Sub
    Private Sub C191_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C191.Click
        Call SET_COLOR(191)
    End Sub

    Private Sub C191_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C191.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(191, C191)
    End Sub
    ''' <summary>
    ''' The literal 192 is passed to SET_COLOR as a constant, so nothing SET_COLOR does to its
    ''' parameter can change the 192 written here for the next click.
    ''' </summary>
    Private Sub C192_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C192.Click
        Call SET_COLOR(192)
    End Sub

    Private Sub C192_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C192.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(192, C192)
    End Sub
    Private Sub C193_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C193.Click
        Call SET_COLOR(193)
    End Sub

    Private Sub C193_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C193.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(193, C193)
    End Sub
    ''' <summary>
    ''' Bodies here differ only in the number, so searching this file for SET_COLOR(194) finds
    ''' exactly this cell's click. That is the quickest way to locate the handler for a known
    ''' number.
    ''' </summary>
    Private Sub C194_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C194.Click
        Call SET_COLOR(194)
    End Sub

    Private Sub C194_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C194.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(194, C194)
    End Sub
    Private Sub C195_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C195.Click
        Call SET_COLOR(195)
    End Sub

    Private Sub C195_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C195.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(195, C195)
    End Sub
    ''' <summary>
    ''' SET_COLOR(196) is the handler's single statement, as in the other Click handlers in this
    ''' file. Changing SET_COLOR therefore changes what a click does on C196 and on those other
    ''' cells alike.
    ''' </summary>
    Private Sub C196_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C196.Click
        Call SET_COLOR(196)
    End Sub

    Private Sub C196_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C196.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(196, C196)
    End Sub
    Private Sub C197_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C197.Click
        Call SET_COLOR(197)
    End Sub

    Private Sub C197_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C197.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(197, C197)
    End Sub
    Private Sub C198_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C198.Click
        Call SET_COLOR(198)
    End Sub

    Private Sub C198_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C198.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(198, C198)
    End Sub
    Private Sub C199_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C199.Click
        Call SET_COLOR(199)
    End Sub

    Private Sub C199_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C199.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(199, C199)
    End Sub
    ''' <summary>
    ''' Single-digit cells use the bare digit: C2 passes 2. It is the smallest number any handler
    ''' here passes to SET_COLOR or OUT_TX_COLOR.
    ''' </summary>
    Private Sub C2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C2.Click
        ' C2_Click follows C199_MouseMove only by text order, and its position means nothing to
        ' the compiler. C2 and C3 are the two cells in this file whose names have a single digit.
        Call SET_COLOR(2)
    End Sub

    Private Sub C2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C2.MouseMove
        ' The caption for C2 is built from the number 2 and the control C2 together, so both must
        ' change if this cell is renumbered.
        SELECT_TX.Text = OUT_TX_COLOR(2, C2)
    End Sub
    ''' <summary>
    ''' C20 follows C2 because C2 is a prefix of C20, and C200 follows C20 for the same reason. So
    ''' the literals run 2, 20, 200 across three consecutive cells.
    ''' </summary>
    Private Sub C20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C20.Click
        Call SET_COLOR(20)
    End Sub

    Private Sub C20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C20.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(20, C20)
    End Sub
    ''' <summary>
    ''' From C200 to C209 the names share C20 and run in numeric order. C21 comes only after C209.
    ''' </summary>
    Private Sub C200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C200.Click
        Call SET_COLOR(200)
    End Sub

    Private Sub C200_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C200.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(200, C200)
    End Sub
    ''' <summary>
    ''' For C201, the same number 201 feeds SET_COLOR on a click and OUT_TX_COLOR on movement. Those
    ''' two calls are the only places in this file where that number reaches other code.
    ''' </summary>
    Private Sub C201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C201.Click
        Call SET_COLOR(201)
    End Sub

    Private Sub C201_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C201.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(201, C201)
    End Sub
    Private Sub C202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C202.Click
        Call SET_COLOR(202)
    End Sub

    Private Sub C202_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C202.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(202, C202)
    End Sub
    ''' <summary>
    ''' This handler changes neither keyboard focus nor SELECT_TX. Calling SET_COLOR(203) is all it
    ''' does.
    ''' </summary>
    Private Sub C203_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C203.Click
        Call SET_COLOR(203)
    End Sub

    Private Sub C203_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C203.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(203, C203)
    End Sub
    Private Sub C204_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C204.Click
        Call SET_COLOR(204)
    End Sub

    Private Sub C204_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C204.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(204, C204)
    End Sub
    Private Sub C205_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C205.Click
        Call SET_COLOR(205)
    End Sub

    Private Sub C205_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C205.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(205, C205)
    End Sub
    Private Sub C206_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C206.Click
        Call SET_COLOR(206)
    End Sub

    Private Sub C206_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C206.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(206, C206)
    End Sub
    Private Sub C207_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C207.Click
        Call SET_COLOR(207)
    End Sub

    Private Sub C207_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C207.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(207, C207)
    End Sub
    Private Sub C208_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C208.Click
        Call SET_COLOR(208)
    End Sub

    Private Sub C208_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C208.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(208, C208)
    End Sub
    Private Sub C209_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C209.Click
        Call SET_COLOR(209)
    End Sub

    Private Sub C209_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C209.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(209, C209)
    End Sub
    ''' <summary>
    ''' C21 sorts after C209 because, after the shared C2, '1' sorts after '0'. The same comparison
    ''' puts C22 after C219, C23 after C229 and C24 after C239.
    ''' </summary>
    Private Sub C21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C21.Click
        Call SET_COLOR(21)
    End Sub

    Private Sub C21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C21.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(21, C21)
    End Sub
    Private Sub C210_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C210.Click
        Call SET_COLOR(210)
    End Sub

    Private Sub C210_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C210.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(210, C210)
    End Sub
    Private Sub C211_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C211.Click
        Call SET_COLOR(211)
    End Sub

    Private Sub C211_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C211.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(211, C211)
    End Sub
    ''' <summary>
    ''' C210 to C219 share C21 and appear in numeric order between C21 and C22. That is why 212 sits
    ''' two handlers after 210 here.
    ''' </summary>
    Private Sub C212_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C212.Click
        Call SET_COLOR(212)
    End Sub

    Private Sub C212_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C212.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(212, C212)
    End Sub
    Private Sub C213_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C213.Click
        Call SET_COLOR(213)
    End Sub

    Private Sub C213_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C213.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(213, C213)
    End Sub
    Private Sub C214_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C214.Click
        Call SET_COLOR(214)
    End Sub

    Private Sub C214_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C214.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(214, C214)
    End Sub
    ''' <summary>
    ''' Nothing in the handler clamps or checks 215, so SET_COLOR receives it exactly as written.
    ''' This handler applies no range rule of its own.
    ''' </summary>
    Private Sub C215_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C215.Click
        Call SET_COLOR(215)
    End Sub

    Private Sub C215_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C215.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(215, C215)
    End Sub
    Private Sub C216_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C216.Click
        Call SET_COLOR(216)
    End Sub

    Private Sub C216_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C216.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(216, C216)
    End Sub
    Private Sub C217_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C217.Click
        Call SET_COLOR(217)
    End Sub

    Private Sub C217_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C217.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(217, C217)
    End Sub
    ''' <summary>
    ''' The MouseMove handlers here do not call SET_COLOR. Moving across cells changes only the
    ''' caption and selects nothing through this file until a click like this one on C218 arrives.
    ''' </summary>
    Private Sub C218_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C218.Click
        Call SET_COLOR(218)
    End Sub

    Private Sub C218_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C218.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(218, C218)
    End Sub
    Private Sub C219_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C219.Click
        Call SET_COLOR(219)
    End Sub

    Private Sub C219_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C219.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(219, C219)
    End Sub
    Private Sub C22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C22.Click
        Call SET_COLOR(22)
    End Sub

    Private Sub C22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C22.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(22, C22)
    End Sub
    ''' <summary>
    ''' C220 follows C22 because C22 is a prefix of C220. C220 to C229 then run in numeric order
    ''' before C23.
    ''' </summary>
    Private Sub C220_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C220.Click
        Call SET_COLOR(220)
    End Sub

    Private Sub C220_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C220.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(220, C220)
    End Sub
    Private Sub C221_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C221.Click
        Call SET_COLOR(221)
    End Sub

    Private Sub C221_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C221.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(221, C221)
    End Sub
    Private Sub C222_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C222.Click
        Call SET_COLOR(222)
    End Sub

    Private Sub C222_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C222.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(222, C222)
    End Sub
    Private Sub C223_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C223.Click
        Call SET_COLOR(223)
    End Sub

    Private Sub C223_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C223.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(223, C223)
    End Sub
    ''' <summary>
    ''' Every cell's MouseMove handler here writes the same SELECT_TX, so the caption shows the last
    ''' cell moved over, not the last cell clicked. After clicking C224 and then moving onto another
    ''' cell, the caption describes that other cell.
    ''' </summary>
    Private Sub C224_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C224.Click
        Call SET_COLOR(224)
    End Sub

    Private Sub C224_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C224.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(224, C224)
    End Sub
    Private Sub C225_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C225.Click
        Call SET_COLOR(225)
    End Sub

    Private Sub C225_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C225.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(225, C225)
    End Sub
    Private Sub C226_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C226.Click
        Call SET_COLOR(226)
    End Sub

    Private Sub C226_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C226.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(226, C226)
    End Sub
    Private Sub C227_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C227.Click
        Call SET_COLOR(227)
    End Sub

    Private Sub C227_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C227.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(227, C227)
    End Sub
    ''' <summary>
    ''' Inside the run C220 to C229, 228 differs from its neighbours 227 and 229 by one. A wrong
    ''' literal stands out more readily here than at run boundaries such as C229 followed by C23.
    ''' </summary>
    Private Sub C228_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C228.Click
        Call SET_COLOR(228)
    End Sub

    Private Sub C228_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C228.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(228, C228)
    End Sub
    Private Sub C229_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C229.Click
        Call SET_COLOR(229)
    End Sub

    Private Sub C229_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C229.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(229, C229)
    End Sub
    Private Sub C23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C23.Click
        Call SET_COLOR(23)
    End Sub

    Private Sub C23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C23.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(23, C23)
    End Sub
    ''' <summary>
    ''' C230 follows C23 because C23 is a prefix of C230. C230 to C239 share C23 and run in numeric
    ''' order.
    ''' </summary>
    Private Sub C230_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C230.Click
        Call SET_COLOR(230)
    End Sub

    Private Sub C230_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C230.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(230, C230)
    End Sub
    Private Sub C231_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C231.Click
        Call SET_COLOR(231)
    End Sub

    Private Sub C231_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C231.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(231, C231)
    End Sub
    Private Sub C232_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C232.Click
        Call SET_COLOR(232)
    End Sub

    Private Sub C232_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C232.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(232, C232)
    End Sub
    Private Sub C233_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C233.Click
        Call SET_COLOR(233)
    End Sub

    Private Sub C233_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C233.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(233, C233)
    End Sub
    Private Sub C234_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C234.Click
        Call SET_COLOR(234)
    End Sub

    Private Sub C234_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C234.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(234, C234)
    End Sub
    Private Sub C235_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C235.Click
        Call SET_COLOR(235)
    End Sub

    Private Sub C235_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C235.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(235, C235)
    End Sub
    Private Sub C236_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C236.Click
        Call SET_COLOR(236)
    End Sub

    Private Sub C236_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C236.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(236, C236)
    End Sub
    Private Sub C237_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C237.Click
        Call SET_COLOR(237)
    End Sub

    Private Sub C237_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C237.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(237, C237)
    End Sub
    ''' <summary>
    ''' Clicking C238 several times calls SET_COLOR(238) once per Click event. The handler keeps no
    ''' flag, so a repeated click on the same cell repeats the call instead of being skipped.
    ''' </summary>
    Private Sub C238_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C238.Click
        Call SET_COLOR(238)
    End Sub

    Private Sub C238_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C238.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(238, C238)
    End Sub
    Private Sub C239_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C239.Click
        Call SET_COLOR(239)
    End Sub

    Private Sub C239_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C239.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(239, C239)
    End Sub
    Private Sub C24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C24.Click
        Call SET_COLOR(24)
    End Sub

    Private Sub C24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C24.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(24, C24)
    End Sub
    ''' <summary>
    ''' C240 follows C24 because C24 is a prefix of C240. C240 to C249 then run in numeric order
    ''' before C25.
    ''' </summary>
    Private Sub C240_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C240.Click
        Call SET_COLOR(240)
    End Sub

    Private Sub C240_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C240.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(240, C240)
    End Sub
    Private Sub C241_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C241.Click
        Call SET_COLOR(241)
    End Sub

    Private Sub C241_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C241.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(241, C241)
    End Sub
    Private Sub C242_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C242.Click
        Call SET_COLOR(242)
    End Sub

    Private Sub C242_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C242.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(242, C242)
    End Sub
    Private Sub C243_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C243.Click
        Call SET_COLOR(243)
    End Sub

    Private Sub C243_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C243.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(243, C243)
    End Sub
    ''' <summary>
    ''' Each Click handler in this file passes a literal, so SET_COLOR does not receive a value
    ''' computed from user input such as a typed number. The numbers it can get from here are fixed
    ''' by these handlers.
    ''' </summary>
    Private Sub C244_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C244.Click
        Call SET_COLOR(244)
    End Sub

    Private Sub C244_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C244.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(244, C244)
    End Sub
    Private Sub C245_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C245.Click
        Call SET_COLOR(245)
    End Sub

    Private Sub C245_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C245.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(245, C245)
    End Sub
    Private Sub C246_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C246.Click
        Call SET_COLOR(246)
    End Sub

    Private Sub C246_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C246.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(246, C246)
    End Sub
    Private Sub C247_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C247.Click
        Call SET_COLOR(247)
    End Sub

    Private Sub C247_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C247.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(247, C247)
    End Sub
    Private Sub C248_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C248.Click
        Call SET_COLOR(248)
    End Sub

    Private Sub C248_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C248.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(248, C248)
    End Sub
    Private Sub C249_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C249.Click
        Call SET_COLOR(249)
    End Sub

    Private Sub C249_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C249.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(249, C249)
    End Sub
    ''' <summary>
    ''' C25 sorts after C249 because, after the shared C2, '5' is compared with '4' and sorts later.
    ''' C250 then follows C25 because C25 is a prefix of it.
    ''' </summary>
    Private Sub C25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C25.Click
        Call SET_COLOR(25)
    End Sub

    Private Sub C25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C25.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(25, C25)
    End Sub
    ''' <summary>
    ''' C250 through C255 are the names in this file that start with C25 and have three digits.
    ''' After C255, text order moves straight on to C26.
    ''' </summary>
    Private Sub C250_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C250.Click
        Call SET_COLOR(250)
    End Sub

    Private Sub C250_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C250.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(250, C250)
    End Sub
    Private Sub C251_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C251.Click
        Call SET_COLOR(251)
    End Sub

    Private Sub C251_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C251.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(251, C251)
    End Sub
    Private Sub C252_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C252.Click
        Call SET_COLOR(252)
    End Sub

    Private Sub C252_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C252.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(252, C252)
    End Sub
    Private Sub C253_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C253.Click
        Call SET_COLOR(253)
    End Sub

    Private Sub C253_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C253.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(253, C253)
    End Sub
    Private Sub C254_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C254.Click
        Call SET_COLOR(254)
    End Sub

    Private Sub C254_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C254.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(254, C254)
    End Sub
    ''' <summary>
    ''' 255 is the largest number any handler here passes to SET_COLOR. Across all the cells, the
    ''' literals run from 2 to 255.
    ''' </summary>
    Private Sub C255_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C255.Click
        Call SET_COLOR(255)
    End Sub

    Private Sub C255_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C255.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(255, C255)
    End Sub
    ''' <summary>
    ''' From C26 to C29 the names are two digits long, and no longer names sort between them. Text
    ''' and numeric order therefore agree across this stretch.
    ''' </summary>
    Private Sub C26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C26.Click
        Call SET_COLOR(26)
    End Sub

    Private Sub C26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C26.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(26, C26)
    End Sub
    Private Sub C27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C27.Click
        Call SET_COLOR(27)
    End Sub

    Private Sub C27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C27.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(27, C27)
    End Sub
    Private Sub C28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C28.Click
        Call SET_COLOR(28)
    End Sub

    Private Sub C28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C28.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(28, C28)
    End Sub
    ''' <summary>
    ''' C29 is the last name starting with C2 here, so text order moves on to C3, then C30 and C31.
    ''' </summary>
    Private Sub C29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C29.Click
        Call SET_COLOR(29)
    End Sub

    Private Sub C29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C29.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(29, C29)
    End Sub
    ''' <summary>
    ''' C3 passes 3. The number is taken from the name's digits exactly as written, so C3 and C30
    ''' are distinct cells with distinct numbers.
    ''' </summary>
    Private Sub C3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C3.Click
        Call SET_COLOR(3)
    End Sub

    ''' <summary>
    ''' For C3, OUT_TX_COLOR gets 3 and C3. This caption does not depend on C30 or C31, even though
    ''' their names begin with the same characters.
    ''' </summary>
    Private Sub C3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C3.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(3, C3)
    End Sub
    ''' <summary>
    ''' C30 follows C3 because C3 is a prefix of C30. C31 follows C30 because '1' sorts after '0' at
    ''' the last character.
    ''' </summary>
    Private Sub C30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C30.Click
        Call SET_COLOR(30)
    End Sub

    Private Sub C30_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C30.MouseMove
        SELECT_TX.Text = OUT_TX_COLOR(30, C30)
    End Sub
    ''' <summary>
    ''' The C31 click selects number 31. As with the other cells, the literal is what reaches
    ''' SET_COLOR, whatever control raised the event.
    ''' </summary>
    Private Sub C31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C31.Click
        ' C31 closes the file in text order, yet 31 is far from the largest number passed here.
        ' File position says nothing about a cell's value.
        Call SET_COLOR(31)
    End Sub

End Class
