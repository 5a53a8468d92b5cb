Imports DatumTarget

''' <summary>
''' The colour lists of both dialogs and the colour picker fmCOLOR_DLG.
''' </summary>
Public Class ColourTests
    ''' <summary>
    ''' Color1 is a full RGB triple, but Color2 has only two components.
    ''' </summary>
    Const UserColours As String = "[UserColor]" & vbCrLf & "Color1=10 20 30" & vbCrLf & "Color2=1 2" & vbCrLf

    ''' <summary>
    ''' Queues an answer for the next modal colour picker. It checks the number the picker opens
    ''' with, types the new number and confirms with Button1.
    ''' </summary>
    Private Shared Sub Pick(ByVal s As Session, ByVal expectOpen As String, ByVal number As Integer)
        s.OnDialog(Sub(f)
                       Dim dlg = CType(f, fmCOLOR_DLG)
                       Assert.Equal(expectOpen, dlg.TX1.Text)
                       dlg.TX1.Text = CStr(number)
                       dlg.Button1.PerformClick()
                   End Sub)
    End Sub

    <Fact>
    Public Sub PickedLineColourIsKeptAndDrawn()
        ' LColor=3 selects line index 2, yet the first picker opens at 1. The second picker opens
        ' at the last picked number.
        Using s As New Session("[2BAL]" & vbCrLf & "LColor=3" & vbCrLf, "20 0" & vbLf & "0 0" & vbLf)
            Dim frm = s.Start(New DatumTarget.fmMain)
            Pick(s, "1", 50)
            ' Choosing index 16 opens the picker. Confirming 50 adds an entry at index 17, selects
            ' it and sets the colour to 50 + 16 = 66.
            frm.CmbLineColor.SelectedIndex = 16
            Assert.Equal(18, frm.CmbLineColor.Items.Count)
            Assert.Equal(17, frm.CmbLineColor.SelectedIndex)
            Assert.Equal(66, frm.G_DEF_COLOR_Line)

            ' Ordinary entries give index plus one, so index 10 gives 11. Reselecting the picked
            ' entry brings back 66.
            frm.CmbLineColor.SelectedIndex = 10
            Assert.Equal(11, frm.G_DEF_COLOR_Line)
            frm.CmbLineColor.SelectedIndex = 17
            Assert.Equal(66, frm.G_DEF_COLOR_Line)

            ' Cancelling the picker with Button2 keeps 66 and moves the selection back to the
            ' picked entry.
            s.OnDialog(Sub(f) CType(f, fmCOLOR_DLG).Button2.PerformClick())
            frm.CmbLineColor.SelectedIndex = 16
            Assert.Equal(66, frm.G_DEF_COLOR_Line)
            Assert.Equal(17, frm.CmbLineColor.SelectedIndex)

            ' The picker opens at 50, the last picked number. Picking 7 replaces the picked entry
            ' instead of adding one, so the list stays at 18 items and the colour becomes 7 + 16 =
            ' 23.
            Pick(s, "50", 7)
            frm.CmbLineColor.SelectedIndex = 16
            Assert.Equal(18, frm.CmbLineColor.Items.Count)
            Assert.Equal(23, frm.G_DEF_COLOR_Line)
            ' Cancel saves the list choice, so a new dialog opens on index 17 and OK draws in
            ' colour 23. With no SIZE key the circle radius is 5.
            frm.btn_can.PerformClick()

            Dim again = s.Start(New DatumTarget.fmMain)
            Assert.Equal(17, again.CmbLineColor.SelectedIndex)
            again.btn_ok.PerformClick()
            Assert.Equal({"LLIN (20,0) (5,0) color=23", "LINE (5,0) (-5,0) color=23", "CIRCLE (0,0) r=5 color=23"}, s.Lines().Where(Function(l) Not l.StartsWith("TEXT")))
        End Using
    End Sub

    <Fact>
    Public Sub PickedTextColourIsKeptAndDrawn()
        Using s As New Session("[Baloon]" & vbCrLf & "TEXT=A" & vbCrLf, "20 0" & vbLf & "0 0" & vbLf)
            Dim frm = s.Start(New BaloonEx.fmMain)
            frm.CmbMojiColor.SelectedIndex = 4
            ' Before any pick the text list has 17 entries. Cancelling the picker returns the
            ' selection to the previous index, 4.
            s.OnDialog(Sub(f) CType(f, fmCOLOR_DLG).Button2.PerformClick())
            frm.CmbMojiColor.SelectedIndex = 16
            Assert.Equal(4, frm.CmbMojiColor.SelectedIndex)
            Assert.Equal(17, frm.CmbMojiColor.Items.Count)

            ' Picking 200, leaving for index 0 and coming back to 17 keeps 200 + 16 = 216. That
            ' colour survives cancel and reopening.
            Pick(s, "1", 200)
            frm.CmbMojiColor.SelectedIndex = 16
            frm.CmbMojiColor.SelectedIndex = 0
            frm.CmbMojiColor.SelectedIndex = 17
            frm.btn_can.PerformClick()

            Dim again = s.Start(New BaloonEx.fmMain)
            Assert.Equal(17, again.CmbMojiColor.SelectedIndex)
            again.btn_ok.PerformClick()
            Assert.Equal("TEXT (0,0) ""A"" color=216", s.Lines()(0))
        End Using
    End Sub

    <Fact>
    Public Sub PickerPreviewsClickedHoveredAndTypedNumbers()
        Using s As New Session(UserColours)
            s.Start(New DatumTarget.fmMain)
            ' The picker is shown on its own, with 12 preselected, after fmMain has been started.
            Dim dlg As New fmCOLOR_DLG With {.COLOR_NO = 12}
            dlg.Show()
            Assert.Equal("12", dlg.TX1.Text)
            Assert.Equal(dlg.GET_COLOR2(12), dlg.N_COLOR.BackColor)
            Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), dlg.C10.BackColor.ToArgb())
            ' C69, C214 and C225 spot-check the fixed palette. C256 shows Color1, and C257 next to
            ' it is white.
            Assert.Equal({Color.FromArgb(66, 76, 38).ToArgb(), Color.FromArgb(153, 0, 153).ToArgb(), Color.FromArgb(153, 76, 133).ToArgb()},
                         {dlg.C69.BackColor.ToArgb(), dlg.C214.BackColor.ToArgb(), dlg.C225.BackColor.ToArgb()})
            Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), dlg.C256.BackColor.ToArgb())
            Assert.Equal(Color.White.ToArgb(), dlg.C257.BackColor.ToArgb())

            ' Hovering writes the swatch's index and RGB to SELECT_TX without selecting it. A
            ' click, or a left mouse click on C256, sets TX1 and the preview.
            Session.Raise(dlg.C18, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
            Assert.Equal("インデックス: 18 :(" & dlg.C18.BackColor.R & "," & dlg.C18.BackColor.G & "," & dlg.C18.BackColor.B & ")", dlg.SELECT_TX.Text)
            Session.Raise(dlg.C18, "OnClick", EventArgs.Empty)
            Assert.Equal("18", dlg.TX1.Text)
            Assert.Equal(dlg.C18.BackColor, dlg.N_COLOR.BackColor)
            Session.Raise(dlg.C256, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
            Assert.Equal("256", dlg.TX1.Text)
            Assert.Equal(dlg.C256.BackColor, dlg.N_COLOR.BackColor)

            ' A valid typed number moves the preview. The empty, non-numeric and out-of-range
            ' entries all leave the preview on 30, and together they raise just two messages, both
            ' with the caption データムターゲット（2段）.
            dlg.TX1.Text = "30"
            Assert.Equal(dlg.C30.BackColor, dlg.N_COLOR.BackColor)
            dlg.TX1.Text = ""
            dlg.TX1.Text = "x"
            dlg.TX1.Text = "264"
            Assert.Equal(dlg.C30.BackColor, dlg.N_COLOR.BackColor)
            Assert.Equal({"入力した数値が正しくありません。", "入力した数値が正しくありません。"}, s.Messages)
            Assert.Equal({"データムターゲット（2段）", "データムターゲット（2段）"}, s.Titles)

            ' Button1 with 264 in the box is refused: OK_FLG stays false and the picker stays
            ' open. Then 263 is accepted and becomes COLOR_NO.
            dlg.Button1.PerformClick()
            Assert.False(dlg.OK_FLG)
            Assert.True(dlg.Visible)
            dlg.TX1.Text = "263"
            dlg.Button1.PerformClick()
            Assert.True(dlg.OK_FLG)
            Assert.Equal(263, dlg.COLOR_NO)
        End Using
    End Sub

    <Fact>
    Public Sub ListShowsUserColoursAndBlackInBlackAndWhiteMode()
        ' Session.ItemColor samples each swatch. Item 0 is named 白 and painted white, the text
        ' list's index 8 shows Color1, and index 9 is black.
        Using s As New Session(UserColours)
            Dim frm = s.Start(New BaloonEx.fmMain)
            Assert.Equal("白", frm.CmbLineColor.Items(0))
            Assert.Equal(Color.White.ToArgb(), Session.ItemColor(frm.CmbLineColor, 0).ToArgb())
            Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), Session.ItemColor(frm.CmbMojiColor, 8).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), Session.ItemColor(frm.CmbLineColor, 9).ToArgb())
        End Using
        ' BW_MODE=1 renames item 0 to 黒 and paints it black, while index 8 still shows Color1. In
        ' the picker, C1, C257 and the preview all turn black.
        Using s As New Session(UserColours & "BW_MODE=1" & vbCrLf)
            Dim frm = s.Start(New DatumTarget.fmMain)
            Assert.Equal("黒", frm.CmbMojiColor.Items(0))
            Assert.Equal(Color.Black.ToArgb(), Session.ItemColor(frm.CmbMojiColor, 0).ToArgb())
            Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), Session.ItemColor(frm.CmbLineColor, 8).ToArgb())
            Dim dlg As New fmCOLOR_DLG With {.COLOR_NO = 1}
            dlg.Show()
            Assert.Equal(Color.Black.ToArgb(), dlg.C1.BackColor.ToArgb())
            Assert.Equal(Color.Black.ToArgb(), dlg.C257.BackColor.ToArgb())
            Assert.Equal(Color.Black.ToArgb(), dlg.N_COLOR.BackColor.ToArgb())
        End Using
    End Sub
End Class
