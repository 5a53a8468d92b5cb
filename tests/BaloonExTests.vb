Imports BaloonEx

Public Class BaloonExTests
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
            Assert.False(s.Cad.Enable)

            frm.BText.Text = "変更"
            frm.InputMode1.Checked = True
            frm.chkSymbol.Checked = True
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
